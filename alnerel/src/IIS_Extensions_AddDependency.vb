''' <summary>
''' Builds the leaf option list for adding a dependency: shared server, user and password items in
''' slots 0 to 2, two required text values, then Help. Neither value item sets a Switch, so their
''' order comes only from SyntaxPosition 6 and 7.
''' </summary>
Module IIS_Extensions_AddDependency

    Public Function InitializeIISExtensionsAddDependencyData() As MyCommandItemCollection
        InitializeIISExtensionsAddDependencyData = New MyCommandItemCollection
        With InitializeIISExtensionsAddDependencyData
            ' Count 6 makes ReDim allocate slots 0 to 5, and each Index set below matches its
            ' slot.
            .Count = 6
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            'Shared switches below:
            .Item(0) = _IIS_Server_Switch.InitializeIISServerSharedSwitchData
            .Item(1) = _IIS_User_Shared_Switch.InitializeIISUserSharedSwitchData
            .Item(2) = _IIS_Password_Shared_Switch.InitializeIISPasswordSharedSwitchData
            .Item(3) = New MyCommandItem

            'Application Name
            With .Item(3)
                .Index = 3
                .DisplayName = "Application Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With

            'ID(s)
            .Item(4) = New MyCommandItem
            ' ID(s) is required but, unlike Application Name, not auto-quoted.
            With .Item(4)
                .Index = 4
                .DisplayName = "ID(s)"

                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            .Item(5) = New MyCommandItem

            'Help 
            With .Item(5)
                .Index = 5
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With

        End With
    End Function

End Module
