''' <summary>
''' Builds the RSS menu level: four branches, Admin, File, Media and Volume, each with a
''' SubCommandsCollection filled at once by calling that branch's own initializer, so one call here
''' builds the whole subtree beneath it. ExtractDataOfSelectedItemOnly is True and all four items
''' share syntax position 2, so they act as alternatives for one slot of the command line, not as a
''' sequence of arguments.
''' </summary>
Module RSS
    Function InitializeRSSData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 matches no item, because item indices start at 0, so the level opens with nothing
        ' selected.
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim cmdItemIndex As Integer = -1
        Dim cmdItemSyntaxPosition As Integer = 2

        ' The counter starts at -1 and is increased before each item, so the items land at 0 to 3.
        ' Each ReDim Preserve grows the array by one slot and keeps the earlier entries.
        cmdItemIndex += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex).DisplayName = "Admin" : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition : MyCommandItemCollection.Item(cmdItemIndex).Switch = "admin" : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SubCommandsCollection = RSS_Admin.InitializeRSSAdminData()
    
        cmdItemIndex += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex).DisplayName = "File" : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition : MyCommandItemCollection.Item(cmdItemIndex).Switch = "file" : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SubCommandsCollection = RSS_File.InitializeRSSFileData()

        cmdItemIndex += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex).DisplayName = "Media" : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition : MyCommandItemCollection.Item(cmdItemIndex).Switch = "media" : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SubCommandsCollection = RSS_Media.InitializeRSSMediaData()

        cmdItemIndex += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex).DisplayName = "Volume" : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition : MyCommandItemCollection.Item(cmdItemIndex).Switch = "volume" : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SubCommandsCollection = RSS_Volume.InitializeRSSVolumeData()
    
        ' Count comes from the counter, not the array: 3 + 1 = 4.
        MyCommandItemCollection.Count = cmdItemIndex + 1

        Return MyCommandItemCollection
    End Function
End Module
