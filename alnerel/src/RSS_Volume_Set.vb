' Builds the argument list for the volume set action, a leaf collection whose items are all kept
' as separate arguments. The shared volume name comes first at position 4. Three TextBox values
' follow (/dfs:, /size:, /access:). Next is a mutually exclusive /include: and /exclude: pair that
' both open a folder browse dialog, then a /recursive CheckBox whose DependencyPolicies refer to
' that pair. Help ends the list at position 11.
Imports System.Drawing

Module RSS_Volume_Set
    Function InitializeRSSVolumeSetData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommandItem As New MyCommandItem
        Dim cmdItemIndex As Integer = -1
        Dim cmdItemSyntaxPosition As Integer = 3

        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        ' Overwriting Index and SyntaxPosition after taking the shared item places it at index 0,
        ' position 4.
        MyCommandItemCollection.Item(cmdItemIndex) = _RSS_VolumeName_Shared_Switch.InitializeRSSVolumeNameSharedSwitchData() : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' /dfs: takes typed text at position 5. Like every switch here that ends in ':', it is
        ' marked ConcatenateTextValueToPrevText.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Desired Free Space" : MyCommandItem.Switch = "/dfs:" : MyCommandItem.InputControlType = InputControlTypeEnum.TextBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' The '(KB)' in the label is the only unit hint, since no Info text is set. This item sits
        ' at position 6.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Minimal Size For Files To Be Managed (KB)" : MyCommandItem.Switch = "/size:" : MyCommandItem.InputControlType = InputControlTypeEnum.TextBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Position 7; the value is typed as text.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Manage Only Files Not Accessed In Days" : MyCommandItem.Switch = "/access:" : MyCommandItem.InputControlType = InputControlTypeEnum.TextBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' This item's ExclusiveList names the /exclude: switch, and the next item's ExclusiveList
        ' names /include:, so each side of the pair points at the other. Changing either switch
        ' string means updating the other item's list as well.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Inclusion Rule" : MyCommandItem.ExclusiveList = "/exclude:-" : MyCommandItem.Switch = "/include:" : MyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder : MyCommandItem.InputControlType = InputControlTypeEnum.TextBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Mirrors the inclusion rule at position 8 and uses the same folder browse dialog.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Exclusion Rule" : MyCommandItem.ExclusiveList = "/include:-" : MyCommandItem.Switch = "/exclude:" : MyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder : MyCommandItem.InputControlType = InputControlTypeEnum.TextBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' DependencyPolicies refers to both /exclude: and /include:, so any change to either
        ' switch string has to be carried into this text too. The item is a plain CheckBox at
        ' position 10 with no value concatenated.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Apply Rule To All Folders Under Given Path" : MyCommandItem.DependencyPolicies = "/exclude:^14~24,/include:^14~24" : MyCommandItem.Switch = "/recursive" : MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        ' Help is created with New rather than InitializeMyCommandItem, so it has only the fields
        ' set on the next line on top of whatever New yields.
        Dim HelpCommandItem As New MyCommandItem
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Index 6 and position 11, last in the list.
        HelpCommandItem.Index = cmdItemIndex : HelpCommandItem.DisplayName = "Help" : HelpCommandItem.Switch = "/?" : HelpCommandItem.ExecuteOnDBLClick = True : HelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : HelpCommandItem.IsHelpItem = True : HelpCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = HelpCommandItem
    
        ' Seven items, so Count = 6 + 1 = 7.
        MyCommandItemCollection.Count = cmdItemIndex + 1

        Return MyCommandItemCollection
    End Function
End Module
