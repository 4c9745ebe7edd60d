''' <summary>
''' Builds the leaf option list for the Save entry of IIS_Config: the three shared connection items
''' in slots 0 to 2 and a Help item in slot 3.
''' </summary>
Module IIS_Config_Save


    Public Function InitializeIISConfigSaveData() As MyCommandItemCollection
        InitializeIISConfigSaveData = New MyCommandItemCollection
        With InitializeIISConfigSaveData
            ' Count 4 gives ReDim an upper bound of 3, the Help slot.
            .Count = 4
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            'Shared switches below:
            .Item(0) = _IIS_Server_Switch.InitializeIISServerSharedSwitchData
            .Item(1) = _IIS_User_Shared_Switch.InitializeIISUserSharedSwitchData
            .Item(2) = _IIS_Password_Shared_Switch.InitializeIISPasswordSharedSwitchData
            .Item(3) = New MyCommandItem

            'Help 
            With .Item(3)
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 6
            End With

        End With
    End Function

End Module
