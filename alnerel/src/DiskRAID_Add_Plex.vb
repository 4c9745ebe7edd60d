' Builds the parameter list for adding a plex: a required "lun=" text box and an "ignore errors"
' check box. It bumps globalNextSyntaxPosition_ once and numbers its items from the value after
' that. The later positions stay in the local Spos and are never written back, so the caller
' controls where the counter stands afterwards. Flags mark it as the end of a branch whose data
' comes from all items, not only a selected one.
Imports alnerel.CommandItemChoice
Module DiskRAID_Add_Plex
    Public Function InitializeDiskRAIDAddPlexData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        temp.ExtractDataOfSelectedItemOnly = False
        temp.IsEndOfBranch = True
        temp.CurrentlySelectedItemIndex = -1

        Dim i As Integer = -1
        Dim Spos As Integer = -1
        Dim MyCmdItem As New MyCommandItem

        globalNextSyntaxPosition_ += 1

        Spos = globalNextSyntaxPosition_
        ' Each item starts from InitializeMyCommandItem's result, so any property not set below
        ' keeps the value that function gives.
        MyCmdItem = InitializeMyCommandItem()
        i += 1
        ' Spos is raised before use, so the first item sits one past the counter: a counter of 7
        ' yields positions 8 and 9.
        Spos += 1
        MyCmdItem.Index = i
        MyCmdItem.DisplayName = "logical unit number"
        MyCmdItem.Switch = "lun="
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

        ' i holds the last filled index (1 here), so Count becomes 2.
        temp.Count = i + 1
        Return temp
    End Function
End Module
