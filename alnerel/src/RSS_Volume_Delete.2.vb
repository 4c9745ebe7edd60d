''' <summary>
''' Builds the argument list for the volume delete action. It is a leaf collection (IsEndOfBranch
''' True) whose items are separate arguments with increasing syntax positions, and all of them are
''' kept rather than only a selected one, since ExtractDataOfSelectedItemOnly is False. The volume
''' name item comes ready-made from the shared volume-name builder and is then re-indexed and
''' re-positioned for this list. The /all and /shadow= options follow, and a Help item ends the
''' list.
''' </summary>
Module RSS_Volume_Delete
    Function InitializeRSSVolumeDeleteData() As MyCommandItemCollection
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
        ' The Index and SyntaxPosition set by the shared builder are overwritten right after the
        ' assignment, so the shared item fits whatever list it is placed in; here it gets index 0
        ' and position 4.
        MyCommandItemCollection.Item(cmdItemIndex) = _RSS_VolumeName_Shared_Switch.InitializeRSSVolumeNameSharedSwitchData() : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "All Shadow Copies of the Volume" : MyCommandItem.Switch = "/all" : MyCommandItem.InputControlType = InputControlTypeStruct.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Like every switch in these lists that ends in ':' or '=', this one is marked
        ' ConcatenateTextValueToPrevText. It sits at position 6.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "For Shadow Copy/ies" : MyCommandItem.Switch = "/shadow=" : MyCommandItem.InputControlType = InputControlTypeStruct.CheckBox_SelectFromList : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.Forbidden = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Help is last, at index 3 and position 7.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Help" : MyCommandItem.Switch = "/?" : MyCommandItem.ExecuteOnDBLClick = True : MyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : MyCommandItem.IsHelpItem = True : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        MyCommandItemCollection.Count = cmdItemIndex + 1
        Return MyCommandItemCollection
    End Function
End Module
