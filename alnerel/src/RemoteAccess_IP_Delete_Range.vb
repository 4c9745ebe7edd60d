' Builds the parameter level for deleting a range: a From and a To text box, both required and
' auto-quoted, plus a Help item. Unlike the menu levels above it, this collection is marked as end
' of branch and does not restrict data extraction to the selected item. Syntax positions run 7, 8
' and 9 in the order From, To, Help, continuing from the Delete level's 6.
Option Explicit On
Friend Module RemoteAccess_IP_Delete_Range
#Region "Uninitialized Global Variables"

#End Region

    Friend Function InitializeNetshRemoteAccessIPDeleteRangeData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPDeleteRangeData
            'from= *
            'to= *
            'Help or -?
            'REQUIRED: sets size of array-objects.
            .Count = 3
            .Item = New MyCommandItem(0 To 2) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Delete IP"

            .Item(0).Index = 0
            .Item(0).DisplayName = "From"
            .Item(0).Switch = "from="
            .Item(0).InputControlType = InputControlTypeEnum.TextBox  ' ## RA_IP_Delete_Range ##
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 7  ' ## RA_IP_Delete_Range ##

            .Item(1).Index = 1
            .Item(1).DisplayName = "To"
            .Item(1).Switch = "to="
            .Item(1).InputControlType = InputControlTypeEnum.TextBox  ' ## RA_IP_Delete_Range ##
            .Item(1).AutoQuote = True
            .Item(1).IsRequired = True
            .Item(1).ConcatenateTextValueToPrevText = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 8  ' ## RA_IP_Delete_Range ##

            .Item(2).Index = 2
            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "/?"
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).PermanentBgColor = globalHelpItemBackgroundColoR_
            ' Help is flagged as a help item and gets its own background colour, separate from the
            ' group colour that From and To share.
            .Item(2).IsHelpItem = True
            .Item(2).SyntaxPosition = 9  ' ## RA_IP_Delete_Range ##
        End With
    End Function


#Region "Uninitialized"

#End Region
End Module
