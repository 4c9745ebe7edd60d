''' <summary>
''' Builds the leaf option list for listing applications: the shared server, user and password items
''' in slots 0 to 2 and Help in slot 3, with no other values.
''' </summary>
Module IIS_Extensions_ListApplication

    'Summary: Displays a list of all web service extension applications. 
    Public Function InitializeIISExtensionsListApplicationData() As MyCommandItemCollection
        InitializeIISExtensionsListApplicationData = New MyCommandItemCollection
        With InitializeIISExtensionsListApplicationData
            ' Count 4 makes ReDim create slots 0 to 3.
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
