' Builds the top-level choice list for the reg command: thirteen entries, one per registry
' operation plus Help, with each operation carrying a sub-collection returned by a builder
' function. The shared counter globalNextSyntaxPosition_ is read once to fix a base position.
' Every builder advances that counter, so it is set back to the base before each builder is
' called, and all operations' parameter lists are numbered from the same starting point. Entries
' are appended one slot at a time with ReDim Preserve and written in place, and Count is set once
' at the end.
Option Strict On
Option Explicit On

Module Reg
  ''' <summary>
  ''' Returns a new collection on each call. Example: entering with the counter at 5 gives base 6,
  ''' and every entry gets SyntaxPosition 6. Each builder sees the counter at 6 when it starts. The
  ''' counter is 6 again on return, because the last reset (before Help) is followed by no builder
  ''' call.
  ''' </summary>
  Public Function InitializeRegData() As MyCommandItemCollection
    Dim TempMyCommandItemCollection_ As New MyCommandItemCollection

    ' True at this level; the leaf builders shown (save, restore/load, unload) set it False.
    TempMyCommandItemCollection_.ExtractDataOfSelectedItemOnly = True
    ' -1 is one below the first valid slot 0, so no entry starts selected.
    TempMyCommandItemCollection_.CurrentlySelectedItemIndex = -1
    ' Incremented before each ReDim, so the first entry lands in slot 0 and the variable always
    ' holds the last filled slot.
    Dim CurrentIndex_ As Int32 = -1

    Dim CurrentSyntaxPosition_ As Int32
    ' The base is one past the counter's value on entry; all thirteen entries reuse it as their
    ' SyntaxPosition instead of taking consecutive values.
    CurrentSyntaxPosition_ = globalNextSyntaxPosition_ + 1
    ' Publishing the base lets InitializeRegQueryData start its own numbering from it.
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    CurrentIndex_ += 1
    ' ReDim Preserve reallocates Item with upper bound CurrentIndex_ and copies the existing
    ' entries across; on the first pass it creates the array. The fields are then written straight
    ' into the new array element.
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "query"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = "Return a list of the next tier of subkeys and entries that are located under a specified subkey in the registry"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "query"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    ' The builder runs after this entry's fields are set and advances globalNextSyntaxPosition_,
    ' which is why every later block begins by resetting it.
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeRegQueryData()

    CurrentIndex_ += 1
    ' Without this reset InitializeRegAddData would start from wherever the query builder left the
    ' counter, so the add parameters would be numbered after the query ones instead of from the
    ' shared base.
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "add"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = "Add a new subkey or entry to the registry"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "add"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeRegAddData()

    CurrentIndex_ += 1
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "delete"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = "Delete a subkey or entries from the registry"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "delete"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeregDeleteData()

    CurrentIndex_ += 1
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "copy"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = "Copy a registry entry to a specified location on the local or remote computer"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "copy"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeregCopyData()

    CurrentIndex_ += 1
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "save"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = "Save a copy of specified subkeys, entries, and values of the registry in a specified file"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "save"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    ' Visual Basic resolves names without regard to case, so InitializeregsaveData calls
    ' InitializeRegSaveData in Reg_Save; the other lower-case builder calls here resolve the same
    ' way.
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeregsaveData()

    CurrentIndex_ += 1
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "restore"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = "Write saved subkeys and entries back to the registry"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "restore"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    ' Restore's parameter list comes from InitializeRegRestoreData: root key, subkey, hive file to
    ' open, and Help.
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeregRestoreData()

    CurrentIndex_ += 1
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "load"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = "Write saved subkeys and entries into a different subkey in the registry"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "load"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    ' load reuses the restore builder, so it gets its own freshly built copy of the same layout; a
    ' change to InitializeRegRestoreData changes both operations.
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeregRestoreData()

    CurrentIndex_ += 1
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "unload"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = "Remove a section of the registry that was loaded using the reg load operation"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "unload"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    ' The unload list offers only HKLM and HKU as root keys and has no file entry.
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeregUnloadData()

    CurrentIndex_ += 1
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "compare"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = "Compare specified registry subkeys or entries"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "compare"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeregCompareData()

    CurrentIndex_ += 1
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "export"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = "Copiy the specified subkeys, entries, and values of the local computer into a file for transfer to other servers"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "export"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeregExportData()

    CurrentIndex_ += 1
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "import"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = "Copy the contents of a file that contains exported registry subkeys, entries, and values into the registry of the local computer"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "import"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeregImportData()

    CurrentIndex_ += 1
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "flags"
    TempMyCommandItemCollection_.Item(CurrentIndex_).FullName = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).Description = ""
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "flags"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    TempMyCommandItemCollection_.Item(CurrentIndex_).SubCommandsCollection = InitializeregFlagsData()

    CurrentIndex_ += 1
    ' This reset is followed by no builder call, so it is what leaves the counter at the base
    ' value when the function returns.
    globalNextSyntaxPosition_ = CurrentSyntaxPosition_
    ReDim Preserve TempMyCommandItemCollection_.Item(CurrentIndex_)
    ' Help gets no sub-collection, FullName or Description, and it is the only entry here with
    ' ExecuteOnDBLClick set.
    TempMyCommandItemCollection_.Item(CurrentIndex_).DisplayName = "Help"
    TempMyCommandItemCollection_.Item(CurrentIndex_).SyntaxPosition = CurrentSyntaxPosition_
    TempMyCommandItemCollection_.Item(CurrentIndex_).Switch = "/?"
    TempMyCommandItemCollection_.Item(CurrentIndex_).Index = CurrentIndex_
    TempMyCommandItemCollection_.Item(CurrentIndex_).ExecuteOnDBLClick = True

    ' Count is not derived from the array: it is last slot + 1, here 12 + 1 = 13, so any entry
    ' appended after this line would fall outside Count.
    TempMyCommandItemCollection_.Count = CurrentIndex_ + 1
    InitializeRegData = TempMyCommandItemCollection_
  End Function
End Module
