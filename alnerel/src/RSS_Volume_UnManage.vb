''' <summary>
''' Builds the option list for the volume unmanage subcommand: the shared volume-name item, two
''' check boxes that exclude each other, then Help. Each item is appended by raising the index and
''' the syntax position together and growing the array with ReDim Preserve, so positions follow
''' array order. Count is set once, after the last slot is filled, and then the collection is
''' returned.
''' </summary>
Module RSS_Volume_UnManage
    ''' <summary>
    ''' Option list for the volume unmanage subcommand. Positions run from 4 (volume name) to 7
    ''' (Help).
    ''' </summary>
    Function InitializeRSSVolumeUnManageData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommandItem As New MyCommandItem
        ' Starts at -1 so the shared item takes index 0 and Help ends at 3.
        Dim cmdItemIndex As Integer = -1
        ' Starts at 3, so the volume name is 4, Quick 5, Full 6 and Help 7.
        Dim cmdItemSyntaxPosition As Integer = 3

        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        ' The shared item comes from its own builder, and its Index and SyntaxPosition are then
        ' overwritten to match slot 0 and position 4 of this list.
        MyCommandItemCollection.Item(cmdItemIndex) = _RSS_VolumeName_Shared_Switch.InitializeRSSVolumeNameSharedSwitchData() : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition

        ' Quick and Full start from InitializeMyCommandItem, while Help below is built with New
        ' and carries only the fields set on its line.
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Quick and Full exclude each other. Each ExclusiveList names the other's switch followed
        ' by '-', so a rename must update both.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Quick" : MyCommandItem.ExclusiveList = "/full-" : MyCommandItem.Switch = "/quick" : MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Mirror of the Quick entry's exclusion.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Full" : MyCommandItem.ExclusiveList = "/quick-" : MyCommandItem.Switch = "/full" : MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        ' Help is appended last, so its position, 7, follows both check boxes.
        Dim HelpCommandItem As New MyCommandItem
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        HelpCommandItem.Index = cmdItemIndex : HelpCommandItem.DisplayName = "Help" : HelpCommandItem.Switch = "/?" : HelpCommandItem.ExecuteOnDBLClick = True : HelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : HelpCommandItem.IsHelpItem = True : HelpCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = HelpCommandItem
    
        ' Four items end at index 3, so Count is 4.
        MyCommandItemCollection.Count = cmdItemIndex + 1

        ' Count is 4 here, matching the four filled slots.
        Return MyCommandItemCollection
    End Function
End Module
