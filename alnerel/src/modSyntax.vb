' Builds the in-memory descriptions used to compose shadow copy command lines. Each function
' returns a MyCommandItemCollection whose items carry a display name, an optional switch, an input
' control type and a syntax position. InitializeDiskShadowAddData is the only branch node shown:
' it hangs the volume and alias collections under its items through SubCommandsCollection, while
' every other function builds a leaf with IsEndOfBranch set. All functions share the counter
' globalNextSyntaxPosition_, so the order of calls decides which SyntaxPosition numbers they hand
' out. Items are appended one at a time by growing the Item array with ReDim Preserve, and Count
' is set last to match the array length.
Option Strict On
Option Explicit On
Imports alnerel.Functions
Imports alnerel.Declarations

Module DiskShadow_Add_Alias

    ''' <summary>
    ''' Builds the leaf for adding an alias: a required name text box, then a required value text
    ''' box, then a help item. Neither text item sets a Switch, so the two values are told apart
    ''' only by their order and SyntaxPosition.
    ''' </summary>
    Public Function InitializeDiskShadowAddAliasData() As MyCommandItemCollection
        ' Fields are set on the implicit return variable with no New, which works only because
        ' MyCommandItemCollection is a value type. CurrentlySelectedItemIndex starts at -1, below
        ' any valid item index.
        InitializeDiskShadowAddAliasData.ExtractDataOfSelectedItemOnly = False
        InitializeDiskShadowAddAliasData.IsEndOfBranch = True
        InitializeDiskShadowAddAliasData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        ' The shared counter advances by exactly one per call, while the items take positions
        ' above it from a local copy. Example: if globalNextSyntaxPosition_ is 5 on entry, it
        ' becomes 6, and the name, value and help items get 7, 8 and 9. The global stays at 6 on
        ' return.
        globalNextSyntaxPosition_ += 1
        Dim localSyntaxPosition_ As Integer = globalNextSyntaxPosition_

        With InitializeDiskShadowAddAliasData

            Dim itm As MyCommandItem = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Alias Name"

                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ' ReDim Preserve grows the array to i + 1 slots and keeps the items already stored, so
            ' the array length always equals the number of items appended. Index is set to the
            ' same i, so each item's Index matches its slot.
            ReDim Preserve .Item(i)
            .Item(i) = itm

            itm = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Alias Value"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm


            ' The help item is created with New instead of InitializeMyCommandItem, so it starts
            ' from the type's default field values rather than whatever that helper sets. It
            ' carries the /? switch and the IsHelpItem flag.
            Dim itmHelp_ As New MyCommandItem
            i += 1
            localSyntaxPosition_ += 1
            With itmHelp_
                .Index = i
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = localSyntaxPosition_
            End With

            ReDim Preserve .Item(i)
            .Item(i) = itmHelp_

            ' Count is set once, after the last append, to i + 1, which equals the Item array
            ' length. Any item added later in this function must come before this line.
            .Count = i + 1
        End With


        Return InitializeDiskShadowAddAliasData

    End Function

End Module

Module DiskShadow_Add_Volume

    ''' <summary>
    ''' Builds the leaf for adding a volume: a required volume text box with a folder browse dialog,
    ''' an optional Provider ID, and help. Positions follow the same scheme as the alias leaf: the
    ''' global advances by one, and the items take the next three numbers.
    ''' </summary>
    Public Function InitializeDiskShadowAddVolumeData() As MyCommandItemCollection

        InitializeDiskShadowAddVolumeData.ExtractDataOfSelectedItemOnly = False
        InitializeDiskShadowAddVolumeData.IsEndOfBranch = True
        InitializeDiskShadowAddVolumeData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim localSyntaxPosition_ As Integer = globalNextSyntaxPosition_


        With InitializeDiskShadowAddVolumeData

            Dim itm As MyCommandItem = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Volume"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm

            itm = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Provider ID"
                ' Provider ID is the only item here with a Switch and without IsRequired. The
                ' volume value before it has no switch.
                .Switch = "provider"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm


            Dim itmHelp_ As New MyCommandItem
            i += 1
            localSyntaxPosition_ += 1
            With itmHelp_
                .Index = i
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = localSyntaxPosition_
            End With

            ReDim Preserve .Item(i)
            .Item(i) = itmHelp_


            .Count = i + 1
        End With


        Return InitializeDiskShadowAddVolumeData

    End Function

End Module

Module DiskShadow_Add

    ''' <summary>
    ''' Builds the branch that offers volume and alias as alternatives, each with its own leaf
    ''' collection, plus a help entry. Unlike the leaves, fields are written straight into the new
    ''' array slots rather than through a separate MyCommandItem variable. That relies on the
    ''' element type being a structure, so a freshly grown slot can be set field by field.
    ''' </summary>
    Public Function InitializeDiskShadowAddData() As MyCommandItemCollection

        With InitializeDiskShadowAddData
            ' Unlike every leaf, this collection sets ExtractDataOfSelectedItemOnly to True and
            ' leaves IsEndOfBranch at its default.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            Dim intItemIndex_ As Integer = -1
            ' All three items at this level share one position. Example: with the global at 10 on
            ' entry, it becomes 11, and volume, alias and help all get SyntaxPosition 11.
            globalNextSyntaxPosition_ += 1
            Dim localSyntaxPosition_ As Integer = globalNextSyntaxPosition_


            intItemIndex_ += 1
            ' This first reset changes nothing, because the global still equals
            ' localSyntaxPosition_. The same line repeated before each later item is where the
            ' reset matters.
            globalNextSyntaxPosition_ = localSyntaxPosition_


            ReDim Preserve .Item(intItemIndex_)
            .Item(intItemIndex_).DisplayName = "volume"
            .Item(intItemIndex_).FullName = " Add a volume to the Shadow Copy Set, " & _
                                            "which is the set of volumes to be shadow copied "
            .Item(intItemIndex_).SyntaxPosition = localSyntaxPosition_
            .Item(intItemIndex_).Switch = "volume"
            .Item(intItemIndex_).Index = intItemIndex_


            ' The child collection is built at this point, while the global equals this level's
            ' position, so all of its numbering depends on that value. Moving this call before or
            ' after another counter change would shift every position inside the volume leaf.
            .Item(intItemIndex_).SubCommandsCollection = DiskShadow_Add_Volume.InitializeDiskShadowAddVolumeData()

            intItemIndex_ += 1
            ' Resetting the global undoes the one-step advance made by the volume initializer, so
            ' both sibling children start from the same base. Continuing the example: the volume
            ' leaf moved the global to 12 and numbered its items 13 to 15. The reset brings it
            ' back to 11, so the alias leaf also takes 12 and numbers its items 13 to 15. Sibling
            ' branches therefore reuse the same position numbers.
            globalNextSyntaxPosition_ = localSyntaxPosition_


            ReDim Preserve .Item(intItemIndex_)
            .Item(intItemIndex_).DisplayName = "alias"
            .Item(intItemIndex_).FullName = "Add the given name and value to the alias environment"
            .Item(intItemIndex_).SyntaxPosition = localSyntaxPosition_
            .Item(intItemIndex_).Switch = "alias"
            .Item(intItemIndex_).Index = intItemIndex_


            .Item(intItemIndex_).SubCommandsCollection = DiskShadow_Add_Alias.InitializeDiskShadowAddAliasData()

            intItemIndex_ += 1
            globalNextSyntaxPosition_ = localSyntaxPosition_

            ReDim Preserve .Item(intItemIndex_)
            .Item(intItemIndex_).DisplayName = "Help"
            .Item(intItemIndex_).SyntaxPosition = localSyntaxPosition_
            .Item(intItemIndex_).Switch = "/?"
            .Item(intItemIndex_).Index = intItemIndex_
            .Item(intItemIndex_).ExecuteOnDBLClick = True
            ' Count ends at 3. Unlike the leaf help items, this entry sets neither IsHelpItem nor
            ' PermanentBgColor.
            .Count = intItemIndex_ + 1

        End With


        ' On return, the global is left at this level's own position (11 in the example), not past
        ' its children's positions, so the next initializer called starts from 12.
        Return InitializeDiskShadowAddData
    End Function

End Module

Module DiskShadow_Break

    ''' <summary>
    ''' Builds the leaf for breaking a shadow copy set: a writable check box, a required set ID text
    ''' box with no switch, and help. The check box is appended first, so its SyntaxPosition is one
    ''' lower than the ID's.
    ''' </summary>
    Public Function InitializeDiskShadowBreakData() As MyCommandItemCollection
        InitializeDiskShadowBreakData.ExtractDataOfSelectedItemOnly = False
        InitializeDiskShadowBreakData.IsEndOfBranch = True
        InitializeDiskShadowBreakData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim localSyntaxPosition_ As Integer = globalNextSyntaxPosition_

        With InitializeDiskShadowBreakData

            Dim itm As MyCommandItem = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Enable read/ write access on the volume"
                ' The check box carries the writable switch and sets neither IsRequired nor
                ' AutoQuote, unlike the ID text box that follows.
                .Switch = "writable"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm

            itm = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "shadow copy set ID"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm


            Dim itmHelp_ As New MyCommandItem
            i += 1
            localSyntaxPosition_ += 1
            With itmHelp_
                .Index = i
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = localSyntaxPosition_
            End With

            ReDim Preserve .Item(i)
            .Item(i) = itmHelp_


            .Count = i + 1
        End With


        Return InitializeDiskShadowBreakData

    End Function

End Module

Module DiskShadow_DeleteShadows

    ''' <summary>
    ''' Builds the leaf for deleting shadow copies: a required scope combo box, four optional text
    ''' boxes, and help. The combo's entry values are all, volume, oldest, set, id and exposed, and
    ''' each text box is tied by DependencyPolicies to one or two of those values. Item order fixes
    ''' positions, so the combo sits before every text box.
    ''' </summary>
    Public Function InitializeDiskShadowDeleteShadowsData() As MyCommandItemCollection
        InitializeDiskShadowDeleteShadowsData.ExtractDataOfSelectedItemOnly = False
        InitializeDiskShadowDeleteShadowsData.IsEndOfBranch = True
        InitializeDiskShadowDeleteShadowsData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim localSyntaxPosition_ As Integer = globalNextSyntaxPosition_

        With InitializeDiskShadowDeleteShadowsData

            Dim itm As MyCommandItem = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "scope"
                .InputControlType = InputControlTypeEnum.ComboBox
                .ForceTextValueColorToSwitchColor = True
                .IsRequired = True
                ' IncrementComboIndex is called once with (True, True) before any entry is added,
                ' then once per SetComboBoxData call with (False, False), and each entry's index
                ' comes from that second form. The first call must stay ahead of the entries.
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "Delete all shadow copies", "all", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, " Delete all shadow copies of the given volume", "volume", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, " Delete the oldest shadow copy of the given volume", "oldest", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, " Delete the shadow copies in the Shadow Copy Set of the given ID", "set", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, " Delete a shadow copy of the given ID", "id", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, " Delete the shadow copy exposed at the specified drive letter or mount point", "exposed", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm

            itm = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "delete shadow copy of Volume "
                ' DependencyPolicies is a comma-separated list. Each entry starts with a value
                ' from the scope combo's second column, followed by ^ and two numbers joined by ~.
                ' This box lists volume and oldest, the two scopes whose descriptions refer to a
                ' given volume. Each text box below names exactly one scope.
                .DependencyPolicies = "volume^13~24,oldest^13~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm

            itm = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Set ID"
                ' Tied only to the set scope value, matching the entry that deletes the shadow
                ' copies in a given set.
                .DependencyPolicies = "set^13~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm

            itm = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Shadow ID"
                .DependencyPolicies = "id^13~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm

            itm = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Drive/ MountPoint"
                ' Tied only to the exposed scope value, the one scope described in terms of a
                ' drive letter or mount point.
                .DependencyPolicies = "exposed^13~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm


            Dim itmHelp_ As New MyCommandItem
            i += 1
            localSyntaxPosition_ += 1
            With itmHelp_
                .Index = i
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = localSyntaxPosition_
            End With

            ReDim Preserve .Item(i)
            .Item(i) = itmHelp_


            .Count = i + 1
        End With


        Return InitializeDiskShadowDeleteShadowsData

    End Function

End Module

Module DiskShadow_Execute

    ''' <summary>
    ''' Builds the leaf for running a script: one required file-path text box with a file-open
    ''' browse dialog, then help, so Count ends at 2.
    ''' </summary>
    Public Function InitializeDiskShadowExecuteData() As MyCommandItemCollection

        InitializeDiskShadowExecuteData.ExtractDataOfSelectedItemOnly = False
        InitializeDiskShadowExecuteData.IsEndOfBranch = True
        InitializeDiskShadowExecuteData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim localSyntaxPosition_ As Integer = globalNextSyntaxPosition_


        With InitializeDiskShadowExecuteData

            Dim itm As MyCommandItem = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Script File.cmd"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .IsRequired = True
                .AutoQuote = True
                ' The filter uses the standard file dialog format of a description and a pattern
                ' separated by a pipe, so the browse dialog lists *.cmd files.
                .FileFilterString = "CMD files(*.cmd)|*.cmd"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm


            Dim itmHelp_ As New MyCommandItem
            i += 1
            localSyntaxPosition_ += 1
            With itmHelp_
                .Index = i
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = localSyntaxPosition_
            End With

            ReDim Preserve .Item(i)
            .Item(i) = itmHelp_


            .Count = i + 1
        End With


        Return InitializeDiskShadowExecuteData

    End Function

End Module

Module DiskShadow_Expose

    ''' <summary>
    ''' Builds the leaf for exposing a shadow copy: a required shadow ID, then a required target
    ''' path with a folder browse dialog, then help. Neither value has a switch, so their order
    ''' rests only on the ID's lower SyntaxPosition.
    ''' </summary>
    Public Function InitializeDiskShadowExposeData() As MyCommandItemCollection
        InitializeDiskShadowExposeData.ExtractDataOfSelectedItemOnly = False
        InitializeDiskShadowExposeData.IsEndOfBranch = True
        InitializeDiskShadowExposeData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim localSyntaxPosition_ As Integer = globalNextSyntaxPosition_

        With InitializeDiskShadowExposeData

            Dim itm As MyCommandItem = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Shadow ID"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm

            itm = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Drive:/Share/MountPoint"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm

            Dim itmHelp_ As New MyCommandItem
            i += 1
            localSyntaxPosition_ += 1
            With itmHelp_
                .Index = i
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = localSyntaxPosition_
            End With

            ReDim Preserve .Item(i)
            .Item(i) = itmHelp_


            .Count = i + 1
        End With


        Return InitializeDiskShadowExposeData
    End Function

End Module

Module DiskShadow_List_shadows

    ''' <summary>
    ''' Builds the leaf for listing shadow copies with three filter items, each with its own switch:
    ''' an all check box and set and id text boxes, plus help.
    ''' </summary>
    Public Function InitializeDiskShadowListShadowsData() As MyCommandItemCollection
        InitializeDiskShadowListShadowsData.ExtractDataOfSelectedItemOnly = False
        InitializeDiskShadowListShadowsData.IsEndOfBranch = True
        InitializeDiskShadowListShadowsData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim localSyntaxPosition_ As Integer = globalNextSyntaxPosition_

        With InitializeDiskShadowListShadowsData

            Dim itm As MyCommandItem = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "all"
                .Switch = "all"
                ' Each of the three filter items names the other two in DependencyPolicies, all
                ' with the same ^14~0 suffix, and each sets ExclusiveToAll. All three are also
                ' marked IsRequired.
                .DependencyPolicies = "set^14~0,id^14~0"
                .ExclusiveToAll = True
                .InputControlType = InputControlTypeEnum.CheckBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm

            itm = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "Set ID"
                .Switch = "set"
                ' Set lists id and all, and the id item below lists set and all, so every pair
                ' among the three is linked in both directions.
                .DependencyPolicies = "id^14~0,all^14~0"
                .ExclusiveToAll = True
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm

            itm = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "ShadowID"
                .Switch = "id"
                .DependencyPolicies = "set^14~0,all^14~0"
                .ExclusiveToAll = True
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm


            Dim itmHelp_ As New MyCommandItem
            i += 1
            localSyntaxPosition_ += 1
            With itmHelp_
                .Index = i
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = localSyntaxPosition_
            End With

            ReDim Preserve .Item(i)
            .Item(i) = itmHelp_


            .Count = i + 1
        End With


        Return InitializeDiskShadowListShadowsData
    End Function

End Module

Module DiskShadow_List_Writers

    ''' <summary>
    ''' Builds the leaf for listing writers: a required combo box choosing metadata, detailed or
    ''' status, then help. The combo is the only non-help item, so Count ends at 2.
    ''' </summary>
    Public Function InitializeDiskShadowListWritersData() As MyCommandItemCollection
        InitializeDiskShadowListWritersData.ExtractDataOfSelectedItemOnly = False
        InitializeDiskShadowListWritersData.IsEndOfBranch = True
        InitializeDiskShadowListWritersData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        globalNextSyntaxPosition_ += 1
        Dim localSyntaxPosition_ As Integer = globalNextSyntaxPosition_

        With InitializeDiskShadowListWritersData

            Dim itm As MyCommandItem = InitializeMyCommandItem()
            i += 1
            localSyntaxPosition_ += 1
            With itm
                .Index = i
                .DisplayName = "option"
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                .ForceTextValueColorToSwitchColor = True
                ' Same ordering rule as in the delete-shadows leaf: the (True, True) call comes
                ' before the three SetComboBoxData entries that draw their indexes from the
                ' (False, False) calls.
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "List identity & status of writers, and metadata ", "metadata", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "List identity & status of writers, metadata and detailed full file list for all components", "detailed", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "List only the identity and status of registered writers", "status", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = localSyntaxPosition_
            End With
            ReDim Preserve .Item(i)
            .Item(i) = itm


            Dim itmHelp_ As New MyCommandItem
            i += 1
            localSyntaxPosition_ += 1
            With itmHelp_
                .Index = i
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = localSyntaxPosition_
            End With

            ReDim Preserve .Item(i)
            .Item(i) = itmHelp_


            ' Count is 2 here, matching the two array slots created by the two ReDim Preserve
            ' calls.
            .Count = i + 1
        End With

        Return InitializeDiskShadowListWritersData
    End Function

End Module
