''' <summary>
''' Builds the Netsh branch's command items: a required script file path typed into a text box with
''' a file-open dialog, and a help entry passing the /? switch. The function fills its own return
''' value and stores each item at the slot matching its Index.
''' </summary>
Module Netsh_Execute
    Public Function InitializeNetshExecuteData() As MyCommandItemCollection
        Dim scriptfile As MyCommandItem
        Dim HELP As MyCommandItem

        With InitializeNetshExecuteData
            ' Count must match the array size: an upper bound of 1 gives two slots, 0 and 1.
            .Count = 2
            .Item = New MyCommandItem(1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the valid item indexes 0 and 1.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh"

            scriptfile = New MyCommandItem
            With scriptfile
                .Index = 0
                .DisplayName = "Script File"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3 ' may cause a bug if the position is not ORDERED SEQUENTIALLY !

            End With

            HELP = New MyCommandItem
            With HELP
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 4 ' may cause a bug if the position is not ORDERED SEQUENTIALLY !
            End With


            ' Each item's Index equals the array slot it is stored in.
            .Item(0) = scriptfile
            .Item(1) = HELP


        End With
    End Function
End Module
