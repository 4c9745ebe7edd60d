''' <summary>
''' Builds the vssadmin menu tree that the command builder walks one level at a time: the public
''' entry makes the list of commands, each command points to a list of objects, and each object
''' points to a list of options. Menu levels set ExtractDataOfSelectedItemOnly to True, so only the
''' chosen item and its subtree are taken; option lists set it to False and mark IsEndOfBranch, so
''' every filled option is read. Syntax positions here are fixed numbers rather than the shared
''' globalNextSyntaxPosition_ counter: commands take 2, objects take 3, and options take 4 onward.
''' Every list grows its Item array one slot at a time with ReDim Preserve and ends by setting Count
''' to the last index plus one.
''' </summary>
Module VSSAdmin

    ''' <summary>
    ''' Menu of the vssadmin commands (the root item sits at syntax position 1). The commands sit at
    ''' position 2 and their objects at position 3; the option lists of the objects start at 4.
    ''' Only the selected command's data is taken.
    ''' </summary>
    Public Function InitializeVSSAdminData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection
        Dim MyCommand As MyCommandItem

        ' LocalIndex starts one below zero so that the first increment yields slot 0.
        ' LocalSyntaxPosition stays at 2 for every command, because the commands are alternatives
        ' for the same place in the command line.
        Dim LocalIndex As Integer = -1
        Dim LocalSyntaxPosition As Integer = 2

        With MyCommandCollectionOut
            ' Only one command can be picked at this level, so only that item's data and the list
            ' under it are passed on.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            ' ReDim Preserve grows the array to the new index and keeps the earlier slots. The
            ' fields are then set directly on the new slot instead of on a separate item that is
            ' copied in afterwards.
            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Add"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "add"
            .Item(LocalIndex).Index = LocalIndex
            ' Each command gets its own object list from the matching builder, called right here.
            ' The whole tree therefore exists once this function returns, and the builders are
            ' called in the same order as the commands.
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminAddData()

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Create"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "create"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminCreateData()

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Delete"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "delete"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminDeleteData()

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "List"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "list"
            .Item(LocalIndex).Index = LocalIndex
            ' List attaches several objects, and three of them share one leaf builder; see
            ' InitializeVSSAdminListData.
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminListData()

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Resize"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "resize"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminResizeData()

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Revert"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "revert"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminRevertData()

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Query"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "query"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminQueryData()

            ' HELP
            MyCommand = New MyCommandItem
            ' Help is appended last at the same position as the commands, so it is offered as one
            ' more choice next to them. LocalIndex is raised before it is used as Help's index,
            ' which keeps the indexes in step with the array slots.
            LocalIndex += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Help"
            MyCommand.Switch = "/?"
            ' Every help item in this module sets this flag together with IsHelpItem and the help
            ' background color, and is built with New rather than InitializeMyCommandItem.
            MyCommand.ExecuteOnDBLClick = True
            MyCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
            MyCommand.IsHelpItem = True
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            ' Seven commands plus Help leave LocalIndex at 7, so Count is 8.
            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function

    ''' <summary>
    ''' Objects of the create command at position 3: shadow.
    ''' </summary>
    Private Function InitializeVSSAdminCreateData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection

        Dim LocalIndex As Integer = -1
        ' Objects sit at position 3, one place after the commands.
        Dim LocalSyntaxPosition As Integer = 3

        With MyCommandCollectionOut
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Shadow"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "shadow"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminCreateShadowData()

            ' A single object leaves LocalIndex at 0, so Count is 1.
            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function

    ''' <summary>
    ''' Objects of the list command at position 3: providers, shadows, shadowstorage, volumes and
    ''' writers.
    ''' </summary>
    Private Function InitializeVSSAdminListData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection

        Dim LocalIndex As Integer = -1
        Dim LocalSyntaxPosition As Integer = 3

        With MyCommandCollectionOut
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Providers"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "providers"
            .Item(LocalIndex).Index = LocalIndex
            ' Providers, volumes and writers each call InitializeVSSAdminHelpOnlyData on their
            ' own, so each of the three gets the list from a separate call rather than one shared
            ' result.
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminHelpOnlyData()

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Shadows"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "shadows"
            .Item(LocalIndex).Index = LocalIndex
            ' Shadows and shadow storage take their own option lists from separate builders,
            ' unlike the three Help-only objects.
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminListShadowsData()

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Shadow storage"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "shadowstorage"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminListShadowStorageData()

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Volumes"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "volumes"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminHelpOnlyData()

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Writers"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "writers"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = InitializeVSSAdminHelpOnlyData()

            ' Five objects leave LocalIndex at 4, so Count is 5.
            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function

    ''' <summary>
    ''' Objects of the resize command at position 3: shadowstorage, with For Volume 4, On Volume 5,
    ''' Maximum Size 6 and Help 7.
    ''' </summary>
    Private Function InitializeVSSAdminResizeData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection
        Dim Options As MyCommandItemCollection
        Dim MyCommand As MyCommandItem

        Dim LocalIndex As Integer = -1
        Dim LocalSyntaxPosition As Integer = 3

        ' The option list is built first so that it is complete before it is attached to the
        ' single object further down.
        With Options
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            ' The position is raised before each use, so with 3 on entry the four options get 4,
            ' 5, 6 and 7.
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "For Volume"
            MyCommand.Switch = "/for="
            MyCommand.BrowseDialogType = BrowseDialogTypeStruct.Folder
            MyCommand.IsRequired = True
            MyCommand.InputControlType = InputControlTypeEnum.TextBox
            ' The switch ends in an equals sign, and the typed value is joined to it directly with
            ' no space.
            MyCommand.ConcatenateTextValueToPrevText = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "On Volume"
            MyCommand.Switch = "/on="
            MyCommand.BrowseDialogType = BrowseDialogTypeStruct.Folder
            MyCommand.IsRequired = True
            MyCommand.InputControlType = InputControlTypeEnum.TextBox
            MyCommand.ConcatenateTextValueToPrevText = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            ' A size such as 900MB or 10GB, UNBOUNDED, or a percentage such as 20%.
            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Maximum Size"
            MyCommand.Switch = "/maxsize="
            MyCommand.IsRequired = True
            ' The user may type a size or pick the one combo entry. The first IncrementComboIndex
            ' call, with True arguments, comes before the call whose result becomes the entry's
            ' combo index, so keep the two calls in this order.
            MyCommand.InputControlType = InputControlTypeEnum.TextAndComboBox
            IncrementComboIndex(True, True)
            SetComboBoxData(MyCommand.ComboBoxItems, "Unbounded", "UNBOUNDED", IncrementComboIndex(False, False))
            MyCommand.ConcatenateTextValueToPrevText = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            MyCommand = New MyCommandItem
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Help"
            MyCommand.Switch = "/?"
            MyCommand.ExecuteOnDBLClick = True
            MyCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
            MyCommand.IsHelpItem = True
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            ' Four options leave LocalIndex at 3, so Count is 4.
            .Count = LocalIndex + 1
        End With

        ' Both counters are reset because the option list left them at 3 and 7. Without the reset,
        ' the next increment would give index 4, ReDim Preserve would leave slots 0 to 3 empty
        ' with Count at 5, and the object would take position 7 instead of 3.
        LocalIndex = -1
        LocalSyntaxPosition = 3

        With MyCommandCollectionOut
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Shadow storage"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "shadowstorage"
            .Item(LocalIndex).Index = LocalIndex
            ' The finished option list is attached here, so these four options appear only under
            ' Shadow storage.
            .Item(LocalIndex).SubCommandsCollection = Options

            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function

    ''' <summary>
    ''' Objects of the revert command at position 3: shadow, with Shadow ID 4, Quiet 5 and Help 6.
    ''' </summary>
    Private Function InitializeVSSAdminRevertData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection
        Dim Options As MyCommandItemCollection
        Dim MyCommand As MyCommandItem

        Dim LocalIndex As Integer = -1
        Dim LocalSyntaxPosition As Integer = 3

        With Options
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            ' With 3 on entry, Shadow ID gets 4, Quiet gets 5 and Help gets 6.
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Shadow ID"
            MyCommand.Switch = "/shadow="
            MyCommand.IsRequired = True
            MyCommand.InputControlType = InputControlTypeEnum.TextBox
            MyCommand.ConcatenateTextValueToPrevText = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Quiet"
            MyCommand.Switch = "/quiet"
            ' Quiet is a check box with no value, and unlike Shadow ID it is not marked as
            ' required.
            MyCommand.InputControlType = InputControlTypeEnum.CheckBox
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            MyCommand = New MyCommandItem
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Help"
            MyCommand.Switch = "/?"
            MyCommand.ExecuteOnDBLClick = True
            MyCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
            MyCommand.IsHelpItem = True
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            ' Three options leave LocalIndex at 2, so Count is 3.
            .Count = LocalIndex + 1
        End With

        ' The reset is needed for the same reason as in the resize builder: LocalIndex is at 2 and
        ' the position is at 6 here, and without it Shadow would land in slot 3 at position 6.
        LocalIndex = -1
        LocalSyntaxPosition = 3

        With MyCommandCollectionOut
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Shadow"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "shadow"
            .Item(LocalIndex).Index = LocalIndex
            ' The revert options hang only under Shadow, the single object of this command.
            .Item(LocalIndex).SubCommandsCollection = Options

            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function

    ''' <summary>
    ''' Objects of the query command at position 3: reverts, with For Volume 4 and Help 5.
    ''' </summary>
    Private Function InitializeVSSAdminQueryData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection
        Dim Options As MyCommandItemCollection
        Dim MyCommand As MyCommandItem

        Dim LocalIndex As Integer = -1
        Dim LocalSyntaxPosition As Integer = 3

        With Options
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            ' Here the volume is optional, unlike the two volume items in the resize options,
            ' which are both marked as required.
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "For Volume"
            MyCommand.Switch = "/for="
            MyCommand.BrowseDialogType = BrowseDialogTypeStruct.Folder
            MyCommand.InputControlType = InputControlTypeEnum.TextBox
            MyCommand.ConcatenateTextValueToPrevText = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            MyCommand = New MyCommandItem
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Help"
            MyCommand.Switch = "/?"
            MyCommand.ExecuteOnDBLClick = True
            MyCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
            MyCommand.IsHelpItem = True
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            ' Two options leave LocalIndex at 1, so Count is 2.
            .Count = LocalIndex + 1
        End With

        ' Reset from index 1 and position 5, so Reverts lands in slot 0 at position 3 with Count
        ' 1.
        LocalIndex = -1
        LocalSyntaxPosition = 3

        With MyCommandCollectionOut
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            LocalIndex += 1
            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex).DisplayName = "Reverts"
            .Item(LocalIndex).SyntaxPosition = LocalSyntaxPosition
            .Item(LocalIndex).Switch = "reverts"
            .Item(LocalIndex).Index = LocalIndex
            .Item(LocalIndex).SubCommandsCollection = Options

            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function

    ''' <summary>
    ''' Leaf list for the objects that take no options (list providers, volumes, writers): Help at
    ''' position 4 only.
    ''' </summary>
    Private Function InitializeVSSAdminHelpOnlyData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection
        Dim MyCommand As MyCommandItem

        Dim LocalIndex As Integer = -1
        ' The position starts at 3 and is raised once, so Help always gets position 4, the place
        ' right after the object it sits under.
        Dim LocalSyntaxPosition As Integer = 3

        With MyCommandCollectionOut
            ' Like the other option lists in this module, this one ends the branch and is read in
            ' full rather than by selection.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            MyCommand = New MyCommandItem
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Help"
            MyCommand.Switch = "/?"
            MyCommand.ExecuteOnDBLClick = True
            MyCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
            MyCommand.IsHelpItem = True
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            ' One item leaves LocalIndex at 0, so Count is 1.
            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function

End Module
