''' <summary>
''' Builds the input list for netsh WLAN add profile. It holds an XML file name marked required and
''' picked through a file-open browse, an interface name with a NIC-name browse, a user scope combo
''' and a help item. Interface and user scope leave IsRequired unset. Items are built one at a time
''' on a scratch MyCommandItem, stored into a growing array and given consecutive syntax positions
''' two past the shared counter's entry value. Count is then set from the last index.
''' </summary>
Module WLAN_Add_Profile

    Public Function InitializeNetshWLANAddProfileData() As MyCommandItemCollection
        Dim ProfileCommandData As New MyCommandItemCollection

        With ProfileCommandData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 ' no item selected

            Dim ItemData As New MyCommandItem
            Dim CurrentItemIndex As Integer = -1
            globalNextSyntaxPosition_ += 1
            ' Only the shared counter's first raise is written back. With the counter at 2 on
            ' entry, it ends at 3 and the items sit at 4, 5 and 6, with help at 7.
            Dim CurrentItemSyntaxPosition As Integer = globalNextSyntaxPosition_

            ItemData = InitializeMyCommandItem
            With ItemData
                CurrentItemIndex += 1
                CurrentItemSyntaxPosition += 1
                .Index = CurrentItemIndex
                .DisplayName = "file name"
                .Switch = "filename="
                ' The filter string follows the description|pattern form used by .NET file
                ' dialogs, offering only .xml files.
                .FileFilterString = "XML files(*.xml)|*.xml"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .IsRequired = True
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentItemSyntaxPosition
            End With
            ' ReDim Preserve grows the array to CurrentItemIndex + 1 slots and keeps the items
            ' already stored.
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = ItemData

            ItemData = InitializeMyCommandItem
            With ItemData
                CurrentItemIndex += 1
                CurrentItemSyntaxPosition += 1
                .Index = CurrentItemIndex
                .DisplayName = "interface name"
                .Switch = "interface="
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentItemSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = ItemData

            ItemData = InitializeMyCommandItem
            With ItemData
                CurrentItemIndex += 1
                CurrentItemSyntaxPosition += 1
                .Index = CurrentItemIndex
                .DisplayName = "user scope"
                .Switch = "user="
                .InputControlType = InputControlTypeEnum.ComboBox
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "all users", "all", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "current user", "current", IncrementComboIndex(False, False))
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentItemSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = ItemData

            ' The help item is created with New rather than InitializeMyCommandItem, so it starts
            ' from the type's default field values.
            Dim ItemHELPdata As New MyCommandItem
            With ItemHELPdata
                CurrentItemIndex += 1
                CurrentItemSyntaxPosition += 1
                .Index = CurrentItemIndex
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CurrentItemSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = ItemHELPdata

            ' Four items leave CurrentItemIndex at 3, so Count is 4.
            .Count = CurrentItemIndex + 1
        End With

        Return ProfileCommandData
    End Function
End Module
