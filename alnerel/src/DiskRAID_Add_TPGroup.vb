' Builds the parameter list for adding a target portal to a group: a required "tportal=" text box
' and an "ignore errors" check box. It numbers its items the same way as the plex list: one bump
' of globalNextSyntaxPosition_, then counter+1 and counter+2 kept only in Spos. As a result,
' sibling lists built from the same counter value get matching positions.
Imports alnerel.CommandItemChoice
Module DiskRAID_Add_TPGroup
    Public Function InitializeDiskRAIDAddTPGroupData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        temp.ExtractDataOfSelectedItemOnly = False
        temp.IsEndOfBranch = True
        temp.CurrentlySelectedItemIndex = -1

        Dim i As Integer = -1
        Dim Spos As Integer = -1
        Dim MyCmdItem As New MyCommandItem

        globalNextSyntaxPosition_ += 1

        Spos = globalNextSyntaxPosition_
        ' Starting from InitializeMyCommandItem keeps unset properties at that function's values
        ' rather than at leftovers from an earlier item.
        MyCmdItem = InitializeMyCommandItem()
        i += 1
        Spos += 1
        MyCmdItem.Index = i
        MyCmdItem.DisplayName = "target portal number"
        MyCmdItem.Switch = "tportal="
        MyCmdItem.InputControlType = InputControlTypeEnum.TextBox
        MyCmdItem.IsRequired = True
        MyCmdItem.AutoQuote = True
        MyCmdItem.ConcatenateTextValueToPrevText = True
        MyCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmdItem.SyntaxPosition = Spos
        ReDim Preserve temp.Item(i)
        temp.Item(i) = MyCmdItem

        MyCmdItem = InitializeMyCommandItem()
        i += 1
        Spos += 1
        MyCmdItem.Index = i
        MyCmdItem.DisplayName = "ignore errors"
        MyCmdItem.Switch = "noerr"
        MyCmdItem.InputControlType = InputControlTypeEnum.CheckBox
        MyCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCmdItem.SyntaxPosition = Spos
        ReDim Preserve temp.Item(i)
        temp.Item(i) = MyCmdItem

        ' Count must equal the number of filled slots, i + 1, because the array was grown one item
        ' at a time.
        temp.Count = i + 1
        Return temp
    End Function
End Module
