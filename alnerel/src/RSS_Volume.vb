''' <summary>
''' Builds the Volume level reached from the RSS menu: six alternative actions (Delete, Job, Manage,
''' Set, Show, Un-manage), all at syntax position 3, one step after the parent's position 2. Each
''' item's SubCommandsCollection comes from its action's initializer, called here in order, so the
''' leaf collections exist as soon as this level is built. ExtractDataOfSelectedItemOnly is True, so
''' only the picked action's data is taken.
''' </summary>
Module RSS_Volume
    Function InitializeRSSVolumeData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        ' The counter starts at -1 and is increased before each item is added, so indices run from
        ' 0 to 5 with no gaps and each item's Index equals its array slot.
        Dim cmdItemIndex As Integer = -1
        ' Every action here shares position 3. The leaf collections also start their own position
        ' counters at 3 and increase them before their first item, so their first argument lands
        ' at 4, right after the chosen action.
        Dim cmdItemSyntaxPosition As Integer = 3

        cmdItemIndex += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex).DisplayName = "Delete" : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition : MyCommandItemCollection.Item(cmdItemIndex).Switch = "delete" : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SubCommandsCollection = RSS_Volume_Delete.InitializeRSSVolumeDeleteData()
    
        cmdItemIndex += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex).DisplayName = "Job" : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition : MyCommandItemCollection.Item(cmdItemIndex).Switch = "job" : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SubCommandsCollection = RSS_Volume_Job.InitializeRSSVolumeJobData()

        cmdItemIndex += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex).DisplayName = "Manage" : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition : MyCommandItemCollection.Item(cmdItemIndex).Switch = "manage" : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SubCommandsCollection = RSS_Volume_Manage.InitializeRSSVolumeManageData()

        cmdItemIndex += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex).DisplayName = "Set" : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition : MyCommandItemCollection.Item(cmdItemIndex).Switch = "set" : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SubCommandsCollection = RSS_Volume_Set.InitializeRSSVolumeSetData()
    
        cmdItemIndex += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex).DisplayName = "Show" : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition : MyCommandItemCollection.Item(cmdItemIndex).Switch = "show" : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SubCommandsCollection = RSS_Volume_Show.InitializeRSSVolumeShowData()
   
        cmdItemIndex += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        ' The label and the switch differ here: the display text has a hyphen and the switch does
        ' not.
        MyCommandItemCollection.Item(cmdItemIndex).DisplayName = "Un-manage" : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition : MyCommandItemCollection.Item(cmdItemIndex).Switch = "unmanage" : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SubCommandsCollection = RSS_Volume_UnManage.InitializeRSSVolumeUnManageData()
    
        ' Count is computed from the counter, not from the array: 5 + 1 = 6.
        MyCommandItemCollection.Count = cmdItemIndex + 1

        Return MyCommandItemCollection
    End Function
End Module
