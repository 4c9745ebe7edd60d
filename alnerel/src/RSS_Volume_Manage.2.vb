''' <summary>
''' Builds the argument list for the volume manage action as a leaf collection whose items are all
''' kept as separate arguments. The shared volume-name item comes first at position 4. The 'off'
''' word, the /tiered flag, the /types: list and Help follow at positions 5 through 8. Positions and
''' indices are both increased before each item, so each item lands one step after the last.
''' </summary>
Module RSS_Volume_Manage
    Function InitializeRSSVolumeManageData() As MyCommandItemCollection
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
        ' The shared item's own Index and SyntaxPosition are overwritten, which puts it at index
        ' 0, position 4 in this list.
        MyCommandItemCollection.Item(cmdItemIndex) = _RSS_VolumeName_Shared_Switch.InitializeRSSVolumeNameSharedSwitchData() : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' The switch is the bare word 'off' with no leading slash, shown as a CheckBox at position
        ' 5.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Off" : MyCommandItem.Switch = "off" : MyCommandItem.InputControlType = InputControlTypeStruct.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' The CheckBox options here are not marked ConcatenateTextValueToPrevText; in this list
        ' only /types: is.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Include Tiered Files Only" : MyCommandItem.Switch = "/tiered" : MyCommandItem.InputControlType = InputControlTypeStruct.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Info carries a hint asking for file types joined by ';', for example *.otl;*.txt.
        ' Because the switch ends in ':', the item is marked ConcatenateTextValueToPrevText.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Files Of Specified Type Only" : MyCommandItem.Switch = "/types:" : MyCommandItem.Info = "1;Enter file types separated by ';' character eg.:*.otl;*.txt" : MyCommandItem.InputControlType = InputControlTypeStruct.CheckBox_SelectFromList : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.Forbidden = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Help is last, at index 4 and position 8.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Help" : MyCommandItem.Switch = "/?" : MyCommandItem.ExecuteOnDBLClick = True : MyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : MyCommandItem.IsHelpItem = True : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        ' Five items, so Count = 4 + 1 = 5.
        MyCommandItemCollection.Count = cmdItemIndex + 1

        Return MyCommandItemCollection
    End Function
End Module
