''' <summary>
''' Builds the leaf option set for deleting shadow copies, used by InitializeVSSAdminDeleteData as
''' the "Shadows" branch. It holds six items in order: all, for-volume, oldest, shadow ID, quiet and
''' help, with Index 0 to 5 and SyntaxPosition 4 to 9. Beyond the control type, several items carry
''' cross-item settings that refer to sibling items by their Switch strings. ExclusiveList holds
''' other switches, each followed by a dash, and DependencyPolicies holds comma-separated entries
''' that begin with a switch. Changing a Switch value here therefore means updating every string
''' that names it.
''' </summary>
Module VSSAdmin_Delete_Shadows

    Public Function InitializeVSSAdminDeleteShadowsData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection
        Dim MyCommand As MyCommandItem

        Dim LocalIndex As Integer = -1
        Dim LocalSyntaxPosition As Integer = 3

        With MyCommandCollectionOut
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "All"
            MyCommand.Switch = "/all"
            MyCommand.InputControlType = InputControlTypeEnum.CheckBox
            ' Only the "/all" item sets ExclusiveToAll; the "/for=" and "/shadow=" items list
            ' "/all-" in their own ExclusiveList strings.
            MyCommand.ExclusiveToAll = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "For Volume"
            ' This names the "/shadow=" and "/all" switches of the items at Index 3 and 0. The
            ' "/shadow=" item lists "/for=" and "/all" in turn.
            MyCommand.ExclusiveList = "/shadow=-/all-"
            MyCommand.Switch = "/for="
            MyCommand.BrowseDialogType = BrowseDialogTypeStruct.Folder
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
            MyCommand.DisplayName = "Delete Oldest Shadow Copy"
            ' The policy string starts with "/for=", the switch of the item at Index 1. The text
            ' after "^" is kept exactly as written.
            MyCommand.DependencyPolicies = "/for=^14~24"
            MyCommand.Switch = "/oldest"
            MyCommand.InputControlType = InputControlTypeEnum.CheckBox
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Shadow ID"
            MyCommand.ExclusiveList = "/for=-/all-"
            MyCommand.Switch = "/shadow="
            ' The shadow ID box offers a folder browser, set the same way as the volume boxes.
            MyCommand.BrowseDialogType = BrowseDialogTypeStruct.Folder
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
            MyCommand.DisplayName = "Quiet Mode"
            ' There are two comma-separated entries, one for "/for=" and one for "/shadow=", each
            ' with the same suffix used by the oldest item.
            MyCommand.DependencyPolicies = "/for=^14~24,/shadow=^14~24"
            MyCommand.Switch = "/quiet"
            MyCommand.InputControlType = InputControlTypeEnum.CheckBox
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            ' The help item is built with New rather than InitializeMyCommandItem and sets no
            ' input control.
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

            ' Six items leave LocalIndex at 5, so Count is 6.
            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function

End Module
