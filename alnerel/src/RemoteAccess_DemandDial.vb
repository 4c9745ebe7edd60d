' Builds the menu level under demand dial, with six entries: add, delete, dump, help, set and
' show. Four of them carry a nested collection that another module's initializer builds. The level
' claims one syntax position by bumping the shared globalNextSyntaxPosition_ once. It then rewinds
' that counter to the same value before each entry, so every child initializer starts numbering
' from the same base. Entries are appended one slot at a time, and Count is set only after the
' last one.
Option Strict On
Module RemoteAccess_DemandDial
    Public Function InitializeNetshRemoteAccessDemandDialData() As MyCommandItemCollection
        Dim retVal As New MyCommandItemCollection()
        retVal.ExtractDataOfSelectedItemOnly = True
        retVal.CurrentlySelectedItemIndex = -1

        ' Starts at -1 so the first increment in each block gives slot 0.
        Dim currentIndex As Integer = -1

        ' Example: if the counter is 4 on entry, it becomes 5, and every entry of this level gets
        ' SyntaxPosition 5.
        globalNextSyntaxPosition_ += 1
        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_


        currentIndex += 1
        ' The rewind matters because the previous sibling's initializer advanced the shared
        ' counter. Without it, the delete subtree would be numbered after the add subtree instead
        ' of at the same depth.
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ' Preserve keeps the entries already filled while the array grows by one slot.
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Add"
        retVal.Item(currentIndex).FullName = "Add Configuration Entry"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "add"
        retVal.Item(currentIndex).Index = currentIndex
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Add.InitializeNetshRemoteAccessDemandDialAddData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Delete"
        retVal.Item(currentIndex).FullName = "Delete Configuration Entry"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "delete"
        retVal.Item(currentIndex).Index = currentIndex
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Delete.InitializeNetshRemoteAccessDemandDialDeleteData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Dump"
        retVal.Item(currentIndex).FullName = "Display configuration script"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "dump"
        retVal.Item(currentIndex).Index = currentIndex
        ' Dump gets no subcollection and is flagged to run on double click instead.
        retVal.Item(currentIndex).ExecuteOnDBLClick = True

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Help"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "?"
        retVal.Item(currentIndex).Index = currentIndex
        ' Help likewise has no subtree and no FullName, only the "?" switch.
        retVal.Item(currentIndex).ExecuteOnDBLClick = True

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Set"
        retVal.Item(currentIndex).FullName = "Set Configuration"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "set"
        retVal.Item(currentIndex).Index = currentIndex
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Set.InitializeNetshRemoteAccessDemandDialSetData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Show"
        retVal.Item(currentIndex).FullName = "Display Information"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "show"
        retVal.Item(currentIndex).Index = currentIndex
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Show.InitializeNetshRemoteAccessDemandDialShowData()

        ' Count is the last index plus one: indices run 0 to 5 here, so Count is 6.
        retVal.Count = currentIndex + 1
        Return retVal
    End Function
End Module
