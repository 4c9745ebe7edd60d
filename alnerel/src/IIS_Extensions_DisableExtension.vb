''' <summary>
''' Builds the leaf option list for disabling an extension by ID: shared server, user and password
''' items in slots 0 to 2, a required ID text value in slot 3, and Help in slot 4.
''' </summary>
Module IIS_Extensions_DisableExtension

    'Summary: Disables a previously enabled Web service extension. 


    Public Function InitializeIISExtensionsDisableExtensionData() As MyCommandItemCollection
        InitializeIISExtensionsDisableExtensionData = New MyCommandItemCollection
        With InitializeIISExtensionsDisableExtensionData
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

            'ID
            .Item(3) = New MyCommandItem
            ' The ID item sets no Switch, browse dialog or AutoQuote, so only its SyntaxPosition,
            ' 6, orders it among the items.
            With .Item(3)
                .Index = 3
                .DisplayName = "ID"

                .InputControlType = InputControlTypeEnum.TextBox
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
