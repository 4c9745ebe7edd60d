Imports System.Drawing

''' <summary>
''' Builds the ordered option list for the volume show subcommand and returns it as a collection.
''' The array is filled one slot at a time: first the shared volume-name item, then five check boxes
''' that take no value, then Help. Two counters move together, the array index from 0 and the syntax
''' position from 4, so each item's position is its index plus 4. Count is set from the last index
''' only after every slot is filled, so it always matches the array length.
''' </summary>
Module RSS_Volume_Show
    ''' <summary>
    ''' Option list for the volume show subcommand. Each option is a check box that names a setting
    ''' without a value. Positions run from 4 to 10.
    ''' </summary>
    Function InitializeRSSVolumeShowData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        ' -1 marks that no item is selected yet, since valid indices start at 0.
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommandItem As New MyCommandItem
        ' Starts at -1 so the first increment gives index 0; every item adds one before ReDim
        ' Preserve grows the array to that index.
        Dim cmdItemIndex As Integer = -1
        ' Rises in step with the index, so position is index plus 4; for example, Statistics at
        ' index 5 lands on position 9.
        Dim cmdItemSyntaxPosition As Integer = 3

        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Preserve keeps the items already stored while the array grows by one slot; a plain ReDim
        ' would clear them.
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        ' Reset the shared item's Index and SyntaxPosition after the assignment, not before.
        MyCommandItemCollection.Item(cmdItemIndex) = _RSS_VolumeName_Shared_Switch.InitializeRSSVolumeNameSharedSwitchData() : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition

        ' Each option starts from InitializeMyCommandItem, so any field not set on the following
        ' lines keeps whatever that function supplies, unlike Help below.
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' No ':' here, unlike "/dfs:" in RSS_Volume_Set, because this switch takes no value.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Desired Free Space" : MyCommandItem.Switch = "/dfs" : MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Minimal Size For Files To Be Managed" : MyCommandItem.Switch = "/size" : MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Last Access Date Migration Criteria" : MyCommandItem.Switch = "/access" : MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' A single flag covers both include and exclude rules, which Set splits into two valued
        ' options.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Include/Exclude Rules" : MyCommandItem.Switch = "/rule" : MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Remote Storage Statistics" : MyCommandItem.Switch = "/statistics" : MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        ' Help comes from New instead, so only the fields set two lines down differ from a bare
        ' instance.
        Dim HelpCommandItem As New MyCommandItem
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Help stays last so its position follows every option, here 10.
        HelpCommandItem.Index = cmdItemIndex : HelpCommandItem.DisplayName = "Help" : HelpCommandItem.Switch = "/?" : HelpCommandItem.ExecuteOnDBLClick = True : HelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : HelpCommandItem.IsHelpItem = True : HelpCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = HelpCommandItem
    
        ' Seven items end at index 6, so Count is 7.
        MyCommandItemCollection.Count = cmdItemIndex + 1

        ' Count is now 7, equal to the array length, so the array holds no unused slots.
        Return MyCommandItemCollection
    End Function
End Module
