''' <summary>
''' Builds the parameter list for the Netsh RemoteAccess IKEv2 connection setting: two free-text
''' name= fields followed by a Help entry, marked as the end of a branch. The array grows one slot
''' at a time with ReDim Preserve, and Count is set from the final slot counter. Each call bumps the
''' shared globalNextSyntaxPosition_ once and numbers its own items from there with a local counter.
''' The global's value at call time therefore fixes every position, and repeated calls keep
''' advancing it.
''' </summary>
Module RemoteAccess_Set_IKEv2Connection

    Public Function InitializeNetshRemoteAccessRemoteAccessSetIKEv2ConnectionData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection
        Dim CurrentMyCommandItem As MyCommandItem
        Dim c As Integer = -1

        CommandItemCollection.ExtractDataOfSelectedItemOnly = False
        CommandItemCollection.IsEndOfBranch = True


        CurrentMyCommandItem = New MyCommandItem
        CommandItemCollection.CurrentlySelectedItemIndex = -1
        ' The global is raised once per call; h copies it and each item adds 1 before use, so with
        ' the global at 6 on entry it becomes 7, idle timeout gets 8, network outage time 9 and
        ' Help 10.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim h As Integer = globalNextSyntaxPosition_

        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "idle timeout"
        CurrentMyCommandItem.Switch = "idletimeout="
        CurrentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

        CurrentMyCommandItem.ConcatenateTextValueToPrevText = True
        CurrentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CurrentMyCommandItem.SyntaxPosition = h

        ' c starts at -1, so the first ReDim Preserve creates slot 0; Preserve keeps the entries
        ' already stored as each step adds one slot.
        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = CurrentMyCommandItem

        CurrentMyCommandItem = InitializeMyCommandItem()
        c = c + 1
        h = h + 1
        CurrentMyCommandItem.Index = c
        CurrentMyCommandItem.DisplayName = "network outage time"
        CurrentMyCommandItem.Switch = "nwoutagetime="
        CurrentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

        CurrentMyCommandItem.ConcatenateTextValueToPrevText = True
        CurrentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        CurrentMyCommandItem.SyntaxPosition = h

        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = CurrentMyCommandItem


        Dim newItemMyCommandItem As MyCommandItem
        newItemMyCommandItem = New MyCommandItem
        c = c + 1
        h = h + 1
        newItemMyCommandItem.Index = c
        newItemMyCommandItem.DisplayName = "Help"
        newItemMyCommandItem.Switch = "?"
        newItemMyCommandItem.ExecuteOnDBLClick = True
        newItemMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        newItemMyCommandItem.IsHelpItem = True
        newItemMyCommandItem.SyntaxPosition = h


        ReDim Preserve CommandItemCollection.Item(c)
        CommandItemCollection.Item(c) = newItemMyCommandItem

        ' c ends at 2, the Help slot, so Count becomes 3.
        CommandItemCollection.Count = c + 1
        Return CommandItemCollection

    End Function

End Module
