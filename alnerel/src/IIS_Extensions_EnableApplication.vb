''' <summary>
''' Builds the leaf option list for enabling an application: shared server, user and password items
''' in slots 0 to 2, a required application name in slot 3, and Help in slot 4.
''' </summary>
Module IIS_Extensions_EnableApplication

    'Summary: additionally allows applications. 

    Public Function InitializeIISExtensionsEnableApplicationData() As MyCommandItemCollection
        InitializeIISExtensionsEnableApplicationData = New MyCommandItemCollection
        With InitializeIISExtensionsEnableApplicationData
            ' Count 5 makes ReDim create slots 0 to 4, and each Index below matches its slot.
            .Count = 5
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            'Shared switches below:
            .Item(0) = _IIS_Server_Switch.InitializeIISServerSharedSwitchData
            .Item(1) = _IIS_User_Shared_Switch.InitializeIISUserSharedSwitchData
            .Item(2) = _IIS_Password_Shared_Switch.InitializeIISPasswordSharedSwitchData

            'Application Name
            .Item(3) = New MyCommandItem
            ' Application Name uses a file-open browse dialog and AutoQuote, as in the
            ' RemoveDependency list but not the AddDependency one; it has no Switch.
            With .Item(3)
                .Index = 3
                .DisplayName = "Application Name"
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With


            .Item(4) = New MyCommandItem

            'Help 
            With .Item(4)
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 7
            End With


        End With
    End Function

End Module
