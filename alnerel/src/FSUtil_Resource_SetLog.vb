''' <summary>
''' Builds the menu of options for changing a running resource manager's log: seven entries, each
''' with a switch and a child collection, plus a trailing Help entry. It follows the same pattern as
''' the top resource menu. globalNextSyntaxPosition_ is raised on entry, all entries including Help
''' take the raised value, child builders run meanwhile, and the level is lowered at the end. When
''' called from InitializeFSUtilResourceData with the level at n+1, these entries take n+2, and the
''' level is back to n+1 on return. The array grows one slot per entry, and Count follows the last
''' index.
''' </summary>
Module FSUtil_Resource_SetLog
    'subcommand
    Function InitializeFSUtilResourceSetLogData() As MyCommandItemCollection
        InitializeFSUtilResourceSetLogData = Nothing
        Dim ResourceSetLog As MyCommandItemCollection
        ResourceSetLog = New MyCommandItemCollection
        ' iCount starts at -1 so the first block lands at index 0. After the eighth block, Help,
        ' it is 7.
        Dim iCount As Integer = -1

        ' True, as on the other menus built at a raised level. The leaf lists set it False.
        ResourceSetLog.ExtractDataOfSelectedItemOnly = True
        ' -1 sits below index 0, the first valid slot.
        ResourceSetLog.CurrentlySelectedItemIndex = -1


        'synatx level increment
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


ResourceSeta:
        iCount = iCount + 1
        ' ReDim Preserve keeps entries 0 to iCount-1 and adds slot iCount. The order of the blocks
        ' therefore fixes both the array order and each Index.
        ReDim Preserve ResourceSetLog.Item(iCount)

        ResourceSetLog.Item(iCount).DisplayName = "Growth"

        ResourceSetLog.Item(iCount).Description = "Change the automatic growth settings"

        ResourceSetLog.Item(iCount).Switch = "growth"

        ' This is read after the increment, so every entry here shares one position, one deeper
        ' than the menu that owns this list.
        ResourceSetLog.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        ResourceSetLog.Item(iCount).Index = iCount
        ' Child builders run while globalNextSyntaxPosition_ is raised, so anything they derive from
        ' it sits one level below this menu.
        ResourceSetLog.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceSetLogGrowthData() 'sub branch file

RessourceSetb:
        iCount = iCount + 1
        ReDim Preserve ResourceSetLog.Item(iCount)

        ResourceSetLog.Item(iCount).DisplayName = "Max extents"

        ResourceSetLog.Item(iCount).Description = "Change the maximum number of containers"

        ResourceSetLog.Item(iCount).Switch = "maxextents"

        ResourceSetLog.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        ResourceSetLog.Item(iCount).Index = iCount
        ' Max extents, Min extents and Size each attach a collection from a separate call to
        ' InitializeFSUtilResourceSetLogMaxExtentsData.
        ResourceSetLog.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceSetLogMaxExtentsData() 'sub branch file

ResourceSetc:

        iCount = iCount + 1
        ReDim Preserve ResourceSetLog.Item(iCount)

        ResourceSetLog.Item(iCount).DisplayName = "Min extents"

        ResourceSetLog.Item(iCount).Description = "Change the minimum number of containers"

        ResourceSetLog.Item(iCount).Switch = "minextents"

        ResourceSetLog.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        ResourceSetLog.Item(iCount).Index = iCount
        ResourceSetLog.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceSetLogMaxExtentsData() 'sub branch file

ResourceSetd:

        iCount = iCount + 1
        ReDim Preserve ResourceSetLog.Item(iCount)

        ResourceSetLog.Item(iCount).DisplayName = "Mode"

        ResourceSetLog.Item(iCount).Description = "Switch between undo only logging and full logging"

        ResourceSetLog.Item(iCount).Switch = "mode"

        ResourceSetLog.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        ResourceSetLog.Item(iCount).Index = iCount
        ResourceSetLog.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceSetLogModeData() 'sub branch file

RessourceSeta:

        iCount = iCount + 1
        ReDim Preserve ResourceSetLog.Item(iCount)

        ResourceSetLog.Item(iCount).DisplayName = "Rename"

        ResourceSetLog.Item(iCount).Description = "Change RM's Guid"

        ResourceSetLog.Item(iCount).Switch = "rename"

        ResourceSetLog.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        ResourceSetLog.Item(iCount).Index = iCount
        ResourceSetLog.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceCreateData() 'sub branch file

ResourceSetf:

        iCount = iCount + 1
        ReDim Preserve ResourceSetLog.Item(iCount)

        ResourceSetLog.Item(iCount).DisplayName = "Shrink"

        ResourceSetLog.Item(iCount).Description = "Change the automatic shrink settings"

        ResourceSetLog.Item(iCount).Switch = "shrink"

        ResourceSetLog.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        ResourceSetLog.Item(iCount).Index = iCount
        ResourceSetLog.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceSetLogShrinkData() 'sub branch file

RessourceSetFSUtilb:

        iCount = iCount + 1
        ReDim Preserve ResourceSetLog.Item(iCount)

        ResourceSetLog.Item(iCount).DisplayName = "Size"

        ResourceSetLog.Item(iCount).Description = "Change the number of containers explicitly"

        ResourceSetLog.Item(iCount).Switch = "size"

        ResourceSetLog.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_
        ResourceSetLog.Item(iCount).Index = iCount
        ResourceSetLog.Item(iCount).SubCommandsCollection = InitializeFSUtilResourceSetLogMaxExtentsData() 'sub branch file

ResourceSetHelp:
        iCount = iCount + 1
        ReDim Preserve ResourceSetLog.Item(iCount)

        ResourceSetLog.Item(iCount).DisplayName = "Help"

        ' Help takes the shared position too, so it sits as a sibling choice rather than after a
        ' row of inputs.
        ResourceSetLog.Item(iCount).SyntaxPosition = globalNextSyntaxPosition_

        ResourceSetLog.Item(iCount).Switch = ""

        ' Help gets an empty Switch and no child collection.
        ResourceSetLog.Item(iCount).ExecuteOnDBLClick = True


        ' After this block iCount is 7, so Count becomes 8 and matches the array's eight slots.
        ResourceSetLog.Item(iCount).Index = iCount

        'commands count
        ResourceSetLog.Count = iCount + 1

        'synatx level decrement
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        ' The level was lowered just above, so the caller sees globalNextSyntaxPosition_ as it was on
        ' entry. An exception from a child builder would skip that decrement.
        InitializeFSUtilResourceSetLogData = ResourceSetLog
    End Function

End Module
