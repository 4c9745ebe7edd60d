''' <summary>
''' Builds a two-item input list: a server name or IP text box and a help item. It is marked
''' IsEndOfBranch with ExtractDataOfSelectedItemOnly off, like the other input lists and unlike the
''' menus.
''' </summary>
Module WINS_ServerServer

    Public Function InitializeNetshWINSServerServerData() As MyCommandItemCollection
        With InitializeNetshWINSServerServerData
            .Count = 2
            ' ReDim without Preserve makes a fresh two-slot array (upper bound 1), matching the
            ' Count set just above.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 'no item selected
            .ParentName = "Netsh WINS Server"

            With .Item(0)
                .Index = 0
                .DisplayName = "Server Name/IP Address"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With

            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 5
            End With
        End With
    End Function

End Module
