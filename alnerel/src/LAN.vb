''' <summary>
''' Builds the top-level menu of wired LAN netsh subcommands: add, delete, dump, export, help,
''' reconnect, set and show, in that order. Each entry grows the Item array by one slot and is
''' filled in place with its display text, Switch word, Index and syntax position 3. Entries that
''' lead further get their SubCommandsCollection from the matching LAN_* builder, and each of those
''' builders runs during this call. Count is set last from the final counter.
''' </summary>
Friend Module LAN

    Public Function InitializeNetshLANData() As MyCommandItemCollection

        Dim myItem As New MyCommandItemCollection

        ' True at this menu level, where one entry is picked; the parameter lists further down set
        ' it False and mark IsEndOfBranch instead.
        myItem.ExtractDataOfSelectedItemOnly = True

        ' -1 lies below every valid index 0 to Count - 1. myCounter also starts at -1, so the
        ' first += 1 yields slot 0.
        myItem.CurrentlySelectedItemIndex = -1
        Dim myCounter As Integer = -1
        ' Every entry at this level shares position 3. The set and show levels use 4, and their
        ' parameter lists count on from 5.
        Dim syntaxPosition As Integer = 3
        ' ========================== "add" =====================
        myCounter += 1
        ' ReDim Preserve grows the array to myCounter + 1 elements while keeping earlier entries,
        ' and the fields below are written straight into the new slot.
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Add"
        myItem.Item(myCounter).FullName = "Add Configuration Entry"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "add"
        ' Index is taken from the same counter as the slot, so it always equals the entry's array
        ' position; moving a whole block reorders both together.
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SubCommandsCollection = LAN_Add.InitializeNetshLANAddData
        ' ========================== "delete" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Delete"
        myItem.Item(myCounter).FullName = "Delete Configuration Entry"
        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "delete"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SubCommandsCollection = LAN_Delete.InitializeNetshLANDeleteData

        ' ========================== "dump" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Dump"
        myItem.Item(myCounter).FullName = "Display configuration script"
        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "dump"
        myItem.Item(myCounter).Index = myCounter
        ' Dump sets ExecuteOnDBLClick and has no SubCommandsCollection here.
        myItem.Item(myCounter).ExecuteOnDBLClick = True

        ' ========================== "export" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Export"
        myItem.Item(myCounter).FullName = "Save LAN Profiles to XML File"
        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "export"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SubCommandsCollection = LAN_Export.InitializeNetshLANExportData

        ' ========================== "help" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        ' Help gets no FullName, and its Switch is the word help rather than the ? used by the
        ' lower levels.
        myItem.Item(myCounter).DisplayName = "Help"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "help"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).ExecuteOnDBLClick = True

        ' ========================== "reconnect" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Reconnect"
        myItem.Item(myCounter).FullName = "Reconnect on an Interface"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "reconnect"
        myItem.Item(myCounter).Index = myCounter
        ' Reconnect both sets ExecuteOnDBLClick and carries a SubCommandsCollection, while dump
        ' and help only set the flag.
        myItem.Item(myCounter).ExecuteOnDBLClick = True
        myItem.Item(myCounter).SubCommandsCollection = LAN_Reconnect.InitializeNetshLANReconnectData

        ' ========================== "set" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Set"
        myItem.Item(myCounter).FullName = "Configure Settings on Interfaces"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "set"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SubCommandsCollection = LAN_Set.InitializeNetshLANSetData

        ' ========================== "show" =====================
        myCounter += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter).DisplayName = "Show"
        myItem.Item(myCounter).FullName = "Show Information"

        myItem.Item(myCounter).SyntaxPosition = syntaxPosition

        myItem.Item(myCounter).Switch = "show"
        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SubCommandsCollection = LAN_Show.InitializeNetshLANShowData

        ' Count is one more than the last zero-based counter: eight entries leave myCounter at 7,
        ' so Count is 8.
        myItem.Count = myCounter + 1

        Return myItem

    End Function

End Module
