''' <summary>
''' Builds the list of four subcommand choices for the "new" action: capture image, discover image,
''' multicast transmission and namespace, each carrying a switch list built by its own builder
''' function. The collection is marked to extract only the selected item's data, so only one of the
''' four choices feeds the command line. Positions come from the shared counter
''' globalNextSyntaxPosition_: this function moves it forward by 3, then puts it back to that same
''' value before each child builder runs, because each child adds 1 to it and takes its starting
''' position from it.
''' </summary>
Module WdsUtil_New
    Public Function InitializeWdsUtilNewData() As MyCommandItemCollection

        Dim syntax_command_collection As New MyCommandItemCollection
        syntax_command_collection.ExtractDataOfSelectedItemOnly = True  'just get the first item of any combo commnad 
        syntax_command_collection.CurrentlySelectedItemIndex = -1

        ' Starting at -1 makes the first increment give index 0; tmpCount is then both the new
        ' upper bound for ReDim Preserve and the entry's Index.
        Dim tmpCount As Integer = -1

        globalNextSyntaxPosition_ += 3  'this one taken by 'WdsUtil' syntax and is at 1
        ' tmpCurrentPosition holds the base so it can be restored before each child builder runs.
        Dim tmpCurrentPosition As Integer = globalNextSyntaxPosition_
        tmpCount += 1
        ' Resetting here gives every sibling the same base. With the counter at 1 on entry, it
        ' becomes 4, each child raises it to 5 and numbers its switches from there, and after the
        ' last child it is left at 5 because nothing resets it again.
        globalNextSyntaxPosition_ = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount).DisplayName = "Capture image"
        syntax_command_collection.Item(tmpCount).Description = "Creates a new capture image from an existing boot image"
        syntax_command_collection.Item(tmpCount).SyntaxPosition = tmpCurrentPosition
        syntax_command_collection.Item(tmpCount).Switch = "/new-captureImage"
        syntax_command_collection.Item(tmpCount).Index = tmpCount
        syntax_command_collection.Item(tmpCount).SubCommandsCollection = InitializeWdsUtilNewCaptureImageData()

        tmpCount += 1
        globalNextSyntaxPosition_ = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount).DisplayName = "Discover image"
        syntax_command_collection.Item(tmpCount).Description = "Create a new discover image from an existing boot image"
        syntax_command_collection.Item(tmpCount).SyntaxPosition = tmpCurrentPosition
        syntax_command_collection.Item(tmpCount).Switch = "/new-discoverImage"
        syntax_command_collection.Item(tmpCount).Index = tmpCount
        syntax_command_collection.Item(tmpCount).SubCommandsCollection = InitializeWdsUtilNewDiscoverImageData()

        tmpCount += 1
        globalNextSyntaxPosition_ = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount).DisplayName = "Multicast trans"
        syntax_command_collection.Item(tmpCount).Description = "Creates a new multicast transmission"
        syntax_command_collection.Item(tmpCount).SyntaxPosition = tmpCurrentPosition
        syntax_command_collection.Item(tmpCount).Switch = "/new-multicasttransmission"
        syntax_command_collection.Item(tmpCount).Index = tmpCount
        syntax_command_collection.Item(tmpCount).SubCommandsCollection = InitializeWdsUtilNewMulticastTransmissionData()

        tmpCount += 1
        globalNextSyntaxPosition_ = tmpCurrentPosition
        ReDim Preserve syntax_command_collection.Item(tmpCount)
        syntax_command_collection.Item(tmpCount).DisplayName = "Namespace"
        syntax_command_collection.Item(tmpCount).Description = " Create a new namespace"
        syntax_command_collection.Item(tmpCount).SyntaxPosition = tmpCurrentPosition
        syntax_command_collection.Item(tmpCount).Switch = "/new-namespace"
        syntax_command_collection.Item(tmpCount).Index = tmpCount
        syntax_command_collection.Item(tmpCount).SubCommandsCollection = InitializeWdsUtilNewNamespaceData()

        ' Count is set once, after the last ReDim, from the final index: 3 + 1 = 4 choices.
        syntax_command_collection.Count = tmpCount + 1
        Return syntax_command_collection
    End Function
End Module
