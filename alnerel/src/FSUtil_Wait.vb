''' <summary>
''' Builds the argument trees for the reparse-point and resource commands. The reparse-point menu
''' holds Query and Delete, both at position 3, and each points at a two-item leaf list (file name
''' at 4, Help at 5) whose positions are fixed. The resource builders are leaf lists only: each
''' copies globalNextSyntaxPosition_ into a local counter, gives its arguments consecutive positions
''' after it, ends with a Help entry and never writes the global back. Whoever calls a resource
''' builder must therefore set the global first. Every list sets Count to the number of slots it
''' fills.
''' </summary>
Module FSUtil_ReparsePoint_Delete

    ''' <summary>
    ''' Reparse-point delete arguments: a file name and Help. Positions are fixed at 4 and 5 rather
    ''' than taken from globalNextSyntaxPosition_, one step past the position 3 that the parent gives
    ''' its entries.
    ''' </summary>
    Public Function InitializeFSUtilReparsePointDeleteData() As MyCommandItemCollection
        Dim thisCollection As MyCommandItemCollection
        Dim thisItem As MyCommandItem
        thisCollection = Nothing
        ' Count and the array size are fixed up front instead of grown, so ReDim without Preserve
        ' allocates exactly slots 0 and 1, and both are then filled directly by index.
        thisCollection.Count = 2
        ReDim thisCollection.Item(1)
        ' ExtractDataOfSelectedItemOnly is False in every leaf list and True in both menus;
        ' IsEndOfBranch is set only on leaf lists.
        thisCollection.ExtractDataOfSelectedItemOnly = False
        thisCollection.IsEndOfBranch = True
        ' -1 lies below every valid slot index, so no slot is marked selected when the list is
        ' returned.
        thisCollection.CurrentlySelectedItemIndex = -1

        ' The file item starts from Nothing rather than from InitializeMyCommandItem, so its unset
        ' fields, Switch among them, keep their type defaults.
        thisItem = Nothing
        thisItem.Index = 0
        thisItem.DisplayName = "File Name"
        ' BrowseDialogType is FileOpen here, while the path entries in the resource and wait lists
        ' use Folder.
        thisItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.AutoQuote = True
        thisItem.IsRequired = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = 4
        thisCollection.Item(0) = thisItem

        Dim hlpItem As MyCommandItem
        hlpItem = Nothing
        ' Index equals the slot number in every list here: 0 for the file name and 1 for Help.
        hlpItem.Index = 1
        hlpItem.DisplayName = "Help"
        hlpItem.Switch = ""
        hlpItem.ExecuteOnDBLClick = True
        hlpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        hlpItem.IsHelpItem = True
        ' Help follows the file name at 5; if the parent's position 3 ever changes, both fixed
        ' numbers here have to move with it.
        hlpItem.SyntaxPosition = 5
        thisCollection.Item(1) = hlpItem

        InitializeFSUtilReparsePointDeleteData = thisCollection
    End Function

End Module

Module FSUtil_ReparsePoint_Query

    ''' <summary>
    ''' Has the same shape as the delete list: a required file name at position 4 and Help at 5,
    ''' both fixed, so Query and Delete in the menu above lead to lists numbered identically.
    ''' </summary>
    Public Function InitializeFSUtilReparsePointQueryData() As MyCommandItemCollection
        Dim thisCollection As MyCommandItemCollection
        Dim thisItem As MyCommandItem
        thisCollection = Nothing
        thisCollection.Count = 2
        ' ReDim to upper bound 1 gives exactly the two slots that Count already states.
        ReDim thisCollection.Item(1)
        thisCollection.ExtractDataOfSelectedItemOnly = False
        thisCollection.IsEndOfBranch = True
        thisCollection.CurrentlySelectedItemIndex = -1

        thisItem = Nothing
        thisItem.Index = 0
        thisItem.DisplayName = "File Name"
        thisItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.AutoQuote = True
        thisItem.IsRequired = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The position is fixed at 4 rather than read from globalNextSyntaxPosition_, so this list
        ' numbers the same way however the global stands when it is built.
        thisItem.SyntaxPosition = 4
        thisCollection.Item(0) = thisItem

        Dim hlpItem As MyCommandItem
        hlpItem = Nothing
        hlpItem.Index = 1
        hlpItem.DisplayName = "Help"
        hlpItem.Switch = ""
        hlpItem.ExecuteOnDBLClick = True
        hlpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        hlpItem.IsHelpItem = True
        hlpItem.SyntaxPosition = 5
        thisCollection.Item(1) = hlpItem

        InitializeFSUtilReparsePointQueryData = thisCollection
    End Function

End Module

Module FSUtil_ReparsePoint

    ''' <summary>
    ''' Reparse-point menu with Query and Delete only. Unlike the repair menu, it has no Help entry
    ''' and neither reads nor changes globalNextSyntaxPosition_, so its positions stay the same wherever
    ''' it is called from.
    ''' </summary>
    Public Function InitializeFSUtilReparsePointData() As MyCommandItemCollection
        Dim thisCollection As MyCommandItemCollection
        thisCollection = Nothing
        ' The array is sized once, and its two elements are then edited in place without any
        ' InitializeMyCommandItem call, so each entry's unset fields keep their defaults.
        ReDim thisCollection.Item(1)
        thisCollection.Count = 2
        thisCollection.ExtractDataOfSelectedItemOnly = True
        thisCollection.CurrentlySelectedItemIndex = -1

        thisCollection.Item(0).DisplayName = "Query"
        thisCollection.Item(0).Switch = "query"
        ' Both entries take position 3, one below the 4 where their file-name arguments start.
        thisCollection.Item(0).SyntaxPosition = 3
        thisCollection.Item(0).Index = 0
        ' Each call builds a new sub-list with its own array, so the Query and Delete entries
        ' never share item storage.
        thisCollection.Item(0).SubCommandsCollection = _
       FSUtil_ReparsePoint_Query.InitializeFSUtilReparsePointQueryData()

        thisCollection.Item(1).DisplayName = "Delete"
        thisCollection.Item(1).Switch = "delete"
        thisCollection.Item(1).SyntaxPosition = 3
        thisCollection.Item(1).Index = 1
        thisCollection.Item(1).SubCommandsCollection = _
       FSUtil_ReparsePoint_Delete.InitializeFSUtilReparsePointDeleteData()

        InitializeFSUtilReparsePointData = thisCollection
    End Function

End Module

Module FSUtil_Resource_Create

    ''' <summary>
    ''' Resource create arguments: root path then Help, at the two positions after
    ''' globalNextSyntaxPosition_. The global is read, not changed, so the caller must set it first; at
    ''' 5 they get 6 and 7.
    ''' </summary>
    Public Function InitializeFSUtilResourceCreateData() As MyCommandItemCollection
        Dim thisCollection As MyCommandItemCollection
        Dim thisItem As MyCommandItem
        thisCollection = Nothing
        thisCollection.ExtractDataOfSelectedItemOnly = False
        thisCollection.IsEndOfBranch = True
        thisCollection.CurrentlySelectedItemIndex = -1

        thisItem = Nothing
        Dim countr As Integer = -1
        ' computedSyntaxPos is raised before each item is filled, so the first item lands one past
        ' the global, never on it.
        Dim computedSyntaxPos As Integer = globalNextSyntaxPosition_

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        ' Index and the array slot both come from countr, so they cannot drift apart as items are
        ' added.
        thisItem.Index = countr
        thisItem.DisplayName = "RM root pathname"
        thisItem.Switch = ""
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        ' The root path is required, uses BrowseDialogType Folder and sets AutoQuote, as every
        ' non-Help argument in this file does.
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        Dim hlpItem As MyCommandItem
        ' Help is built from Nothing, not from InitializeMyCommandItem, in every resource list, so
        ' its remaining fields stay at their defaults.
        hlpItem = Nothing
        countr += 1
        computedSyntaxPos += 1
        hlpItem.Index = countr
        hlpItem.DisplayName = "Help"
        hlpItem.Switch = ""
        hlpItem.ExecuteOnDBLClick = True
        hlpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        hlpItem.IsHelpItem = True
        hlpItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = hlpItem

        ' Two slots leave countr at 1, so Count is 2.
        thisCollection.Count = countr + 1

        InitializeFSUtilResourceCreateData = thisCollection
    End Function

End Module

Module FSUtil_Resource_SetAutoReset

    ''' <summary>
    ''' Builds a true/false drop-down, a default root path and Help at the three positions after
    ''' globalNextSyntaxPosition_. For example, with the global at 5 they get 6, 7 and 8, and the
    ''' global itself stays at 5.
    ''' </summary>
    Public Function InitializeFSUtilResourceSetAutoResetData() As MyCommandItemCollection
        Dim thisCollection As MyCommandItemCollection
        Dim thisItem As MyCommandItem
        thisCollection = Nothing
        thisCollection.ExtractDataOfSelectedItemOnly = False
        thisCollection.IsEndOfBranch = True
        thisCollection.CurrentlySelectedItemIndex = -1

        thisItem = Nothing
        Dim countr As Integer = -1
        ' The global is copied once here and never written back.
        Dim computedSyntaxPos As Integer = globalNextSyntaxPosition_

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        thisItem.DisplayName = "True / False"
        thisItem.InputControlType = InputControlTypeEnum.ComboBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        ' The combo sequence matches the other drop-downs: one call with (True, True), then one
        ' (False, False) call per option in listed order, so "True" is registered before "False".
        IncrementComboIndex(True, True)
        ' The shown text is capitalised, while the value passed to SetComboBoxData is the
        ' lower-case word.
        SetComboBoxData(thisItem.ComboBoxItems, "True", "true", IncrementComboIndex(False, False))
        SetComboBoxData(thisItem.ComboBoxItems, "False", "false", IncrementComboIndex(False, False))
        thisItem.ForceTextValueColorToSwitchColor = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        thisItem.DisplayName = "Default RM root pathname"
        thisItem.Switch = ""
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        ' Both arguments here are required, unlike the wait list, whose drop-down sets no
        ' IsRequired.
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        Dim hlpItem As MyCommandItem
        hlpItem = Nothing
        countr += 1
        computedSyntaxPos += 1
        hlpItem.Index = countr
        hlpItem.DisplayName = "Help"
        hlpItem.Switch = ""
        hlpItem.ExecuteOnDBLClick = True
        hlpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        hlpItem.IsHelpItem = True
        hlpItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = hlpItem

        ' Three slots leave countr at 2, so Count is 3.
        thisCollection.Count = countr + 1

        InitializeFSUtilResourceSetAutoResetData = thisCollection

    End Function

End Module

Module FSUtil_Resource_SetLog_Growth

    ''' <summary>
    ''' Log growth arguments: number, unit drop-down, root path and Help. With globalNextSyntaxPosition_
    ''' at G they take G + 1 to G + 4.
    ''' </summary>
    Public Function InitializeFSUtilResourceSetLogGrowthData() As MyCommandItemCollection
        Dim thisCollection As MyCommandItemCollection
        Dim thisItem As MyCommandItem
        thisCollection = Nothing
        thisCollection.ExtractDataOfSelectedItemOnly = False
        thisCollection.IsEndOfBranch = True
        thisCollection.CurrentlySelectedItemIndex = -1

        thisItem = Nothing
        Dim countr As Integer = -1
        Dim computedSyntaxPos As Integer = globalNextSyntaxPosition_

        ' Number is a required text entry with no BrowseDialogType set, unlike the path entry
        ' after it.
        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        thisItem.DisplayName = "Number"
        thisItem.Switch = ""
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        ' The unit drop-down directly follows the number. With G at 5, the number is at 6 and the
        ' unit at 7, and the unit's values are "containers" and "percent".
        thisItem.DisplayName = "Containers / Percent"
        thisItem.InputControlType = InputControlTypeEnum.ComboBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        IncrementComboIndex(True, True)
        SetComboBoxData(thisItem.ComboBoxItems, "Containers", "containers", IncrementComboIndex(False, False))
        SetComboBoxData(thisItem.ComboBoxItems, "Percent", "percent", IncrementComboIndex(False, False))
        thisItem.ForceTextValueColorToSwitchColor = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        ' The root path comes third, at G + 3, after both parts of the growth value; with G at 5
        ' that is 8, and Help is at 9.
        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        thisItem.DisplayName = "RM root pathname"
        thisItem.Switch = ""
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        Dim hlpItem As MyCommandItem
        hlpItem = Nothing
        countr += 1
        computedSyntaxPos += 1
        hlpItem.Index = countr
        hlpItem.DisplayName = "Help"
        hlpItem.Switch = ""
        hlpItem.ExecuteOnDBLClick = True
        hlpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        hlpItem.IsHelpItem = True
        hlpItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = hlpItem

        ' Four slots leave countr at 3, so Count is 4, with Help in the last slot.
        thisCollection.Count = countr + 1

        InitializeFSUtilResourceSetLogGrowthData = thisCollection
    End Function

End Module

Module FSUtil_Resource_SetLog_MaxExtents

    ''' <summary>
    ''' Builds container-count arguments: a required number, the root path and Help, at G + 1 to G +
    ''' 3 with globalNextSyntaxPosition_ at G; with G at 5 that is 6, 7 and 8. It has the same
    ''' layout as the shrink list, and only the first label differs.
    ''' </summary>
    Public Function InitializeFSUtilResourceSetLogMaxExtentsData() As MyCommandItemCollection
        Dim thisCollection As MyCommandItemCollection
        Dim thisItem As MyCommandItem
        thisCollection = Nothing
        thisCollection.ExtractDataOfSelectedItemOnly = False
        thisCollection.IsEndOfBranch = True
        thisCollection.CurrentlySelectedItemIndex = -1

        thisItem = Nothing
        Dim countr As Integer = -1
        Dim computedSyntaxPos As Integer = globalNextSyntaxPosition_

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        thisItem.DisplayName = "Number of containers"
        thisItem.Switch = ""
        ' The list sets no numeric range or check for this value; it is held as a text entry like
        ' the path.
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        thisItem.DisplayName = "RM root pathname"
        thisItem.Switch = ""
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        Dim hlpItem As MyCommandItem
        hlpItem = Nothing
        countr += 1
        computedSyntaxPos += 1
        hlpItem.Index = countr
        hlpItem.DisplayName = "Help"
        hlpItem.Switch = ""
        hlpItem.ExecuteOnDBLClick = True
        hlpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        hlpItem.IsHelpItem = True
        hlpItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = hlpItem

        ' countr ends at 2, so Count is 3.
        thisCollection.Count = countr + 1

        InitializeFSUtilResourceSetLogMaxExtentsData = thisCollection
    End Function

End Module

Module FSUtil_Resource_SetLog_Mode

    ''' <summary>
    ''' Builds log mode arguments: a required Full/Undo drop-down, the root path and Help, numbered
    ''' G + 1 to G + 3 from globalNextSyntaxPosition_, which is left unchanged.
    ''' </summary>
    Public Function InitializeFSUtilResourceSetLogModeData() As MyCommandItemCollection
        Dim thisCollection As MyCommandItemCollection
        Dim thisItem As MyCommandItem
        thisCollection = Nothing
        thisCollection.ExtractDataOfSelectedItemOnly = False
        thisCollection.IsEndOfBranch = True
        thisCollection.CurrentlySelectedItemIndex = -1

        thisItem = Nothing
        Dim countr As Integer = -1
        Dim computedSyntaxPos As Integer = globalNextSyntaxPosition_

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        thisItem.DisplayName = "Mode"
        thisItem.InputControlType = InputControlTypeEnum.ComboBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        IncrementComboIndex(True, True)
        ' The values passed are "full" and "undo", and Full is registered before Undo.
        SetComboBoxData(thisItem.ComboBoxItems, "Full", "full", IncrementComboIndex(False, False))
        SetComboBoxData(thisItem.ComboBoxItems, "Undo", "undo", IncrementComboIndex(False, False))
        ' ForceTextValueColorToSwitchColor is set on every drop-down in these lists and on no text
        ' entry.
        thisItem.ForceTextValueColorToSwitchColor = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        thisItem.DisplayName = "RM root pathname"
        thisItem.Switch = ""
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        Dim hlpItem As MyCommandItem
        hlpItem = Nothing
        countr += 1
        computedSyntaxPos += 1
        hlpItem.Index = countr
        hlpItem.DisplayName = "Help"
        hlpItem.Switch = ""
        hlpItem.ExecuteOnDBLClick = True
        hlpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        hlpItem.IsHelpItem = True
        hlpItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = hlpItem

        ' countr ends at 2, so Count is 3.
        thisCollection.Count = countr + 1

        InitializeFSUtilResourceSetLogModeData = thisCollection
    End Function

End Module

Module FSUtil_Resource_SetLog_Shrink

    ''' <summary>
    ''' Shrink arguments: percent, root path, Help, at G + 1 to G + 3; like the other leaf lists, it
    ''' reads globalNextSyntaxPosition_ without changing it.
    ''' </summary>
    Public Function InitializeFSUtilResourceSetLogShrinkData() As MyCommandItemCollection
        Dim thisCollection As MyCommandItemCollection
        Dim thisItem As MyCommandItem
        thisCollection = Nothing
        thisCollection.ExtractDataOfSelectedItemOnly = False
        thisCollection.IsEndOfBranch = True
        thisCollection.CurrentlySelectedItemIndex = -1

        thisItem = Nothing
        Dim countr As Integer = -1
        Dim computedSyntaxPos As Integer = globalNextSyntaxPosition_

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        ' Percent is a required text entry with no browse type, and nothing in this list limits
        ' its range.
        thisItem.DisplayName = "Percent"
        thisItem.Switch = ""
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        thisItem = InitializeMyCommandItem()
        countr += 1
        computedSyntaxPos += 1
        thisItem.Index = countr
        ' The root path sits at G + 2, so with the global at 5 it lands on 7 and Help on 8.
        thisItem.DisplayName = "RM root pathname"
        thisItem.Switch = ""
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = thisItem

        Dim hlpItem As MyCommandItem
        hlpItem = Nothing
        countr += 1
        computedSyntaxPos += 1
        hlpItem.Index = countr
        hlpItem.DisplayName = "Help"
        hlpItem.Switch = ""
        hlpItem.ExecuteOnDBLClick = True
        hlpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        hlpItem.IsHelpItem = True
        hlpItem.SyntaxPosition = computedSyntaxPos
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr) = hlpItem

        ' Three slots leave countr at 2, so Count is 3, the array's upper bound plus one.
        thisCollection.Count = countr + 1

        InitializeFSUtilResourceSetLogShrinkData = thisCollection
    End Function

End Module
