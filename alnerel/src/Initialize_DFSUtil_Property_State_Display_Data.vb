''' <summary>
''' Builds the argument level used after a DFS state choice: a required namespace or link UNC path,
''' a UNC path to a share on the target server, and a help item. The three take consecutive syntax
''' positions after the global value on entry, counted in a local so the global is untouched. The
''' state choice level calls this once for each of its three alternatives and gets a separate
''' collection each time.
''' </summary>
Module Initialize_DFSUtil_Property_State_Display_Data
    Public Function InitializeDFSUtilPropertyStateDisplayData() As MyCommandItemCollection
        Dim MyCommadItemCollection As New MyCommandItemCollection
        With MyCommadItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim MyCommandItem As New MyCommandItem
            Dim ItemIndex As Int32 = -1
            ' With 6 on entry: namespace path 7, server share 8, Help 9.
            Dim SyntaxPosition As Int32 = globalNextSyntaxPosition_

            'Get Namespace/Link path
            MyCommandItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With MyCommandItem
                .Index = ItemIndex
                .DisplayName = "Namespace/Link UNC Path"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = MyCommandItem

            'Get Server share
            MyCommandItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            ' Unlike the namespace path, IsRequired is not set on this item; it keeps whatever
            ' InitializeMyCommandItem gives it.
            With MyCommandItem
                .Index = ItemIndex
                .DisplayName = "UNC path to the share on the target server"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = MyCommandItem

            'Help
            Dim HelpItem As New MyCommandItem
            With HelpItem
                ItemIndex += 1
                SyntaxPosition += 1
                .Index = ItemIndex
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = HelpItem

            ' Three items at indexes 0 to 2 give Count 3.
            .Count = ItemIndex + 1
        End With

        Return MyCommadItemCollection

    End Function

End Module
