''' <summary>
''' Builds the top-level menu collection for the Macintosh file command. It has four entries,
''' Directory, Forkize, Server and Volume, and each carries a display name, a description, a switch
''' word and a child collection built by the matching MacFile_ module. The Item array grows one slot
''' per entry through ReDim Preserve, and Count is written once at the end from the last index used.
''' Every entry gets the fixed syntax position 2 instead of drawing one from
''' globalNextSyntaxPosition_.
''' </summary>
Module MacFile

    Function InitializeMacFileData() As MyCommandItemCollection
        InitializeMacFileData.ExtractDataOfSelectedItemOnly = True 'because doing this checking at the subfeature level
        ' -1 matches no entry, because Index values start at 0.
        InitializeMacFileData.CurrentlySelectedItemIndex = -1


        ' Starting at -1 makes the first increment give slot 0, and the same counter is stored as
        ' each entry's Index, so Index always equals array position.
        Dim lastIndex As Integer = -1
        ' Stays 2 for all four entries, since they are alternatives at the same spot in the
        ' command line.
        Dim macFileSyntaxPosition As Integer = 2


        lastIndex += 1
        ReDim Preserve InitializeMacFileData.Item(lastIndex)
        InitializeMacFileData.Item(lastIndex).DisplayName = "Directory"
        InitializeMacFileData.Item(lastIndex).Description = "modify directories in Macintosh-accessible volumes"
        InitializeMacFileData.Item(lastIndex).SyntaxPosition = macFileSyntaxPosition
        InitializeMacFileData.Item(lastIndex).Switch = "directory"
        InitializeMacFileData.Item(lastIndex).Index = lastIndex
        ' The child builder runs while this entry is being filled in, so the child collections are
        ' built in the order Directory, Forkize, Server, Volume.
        InitializeMacFileData.Item(lastIndex).SubCommandsCollection = MacFile_Directory.InitializeMacFileDirectoryData


        lastIndex += 1
        ReDim Preserve InitializeMacFileData.Item(lastIndex)
        InitializeMacFileData.Item(lastIndex).DisplayName = "Forkize"
        InitializeMacFileData.Item(lastIndex).Description = "join a Macintosh file's data and resource forks"
        InitializeMacFileData.Item(lastIndex).SyntaxPosition = macFileSyntaxPosition
        InitializeMacFileData.Item(lastIndex).Switch = "forkize"
        InitializeMacFileData.Item(lastIndex).Index = lastIndex
        InitializeMacFileData.Item(lastIndex).SubCommandsCollection = MacFile_Forkize.InitializeMacFileForkizeData


        lastIndex += 1
        ReDim Preserve InitializeMacFileData.Item(lastIndex)
        InitializeMacFileData.Item(lastIndex).DisplayName = "Server"
        InitializeMacFileData.Item(lastIndex).Description = "change the logon message and limit sessions"
        InitializeMacFileData.Item(lastIndex).SyntaxPosition = macFileSyntaxPosition
        InitializeMacFileData.Item(lastIndex).Switch = "server"
        InitializeMacFileData.Item(lastIndex).Index = lastIndex
        InitializeMacFileData.Item(lastIndex).SubCommandsCollection = MacFile_Server.InitializeMacFileServerData


        lastIndex += 1
        ReDim Preserve InitializeMacFileData.Item(lastIndex)
        InitializeMacFileData.Item(lastIndex).DisplayName = "Volume"
        InitializeMacFileData.Item(lastIndex).Description = "add, change, or remove Macintosh-accessible volumes"
        InitializeMacFileData.Item(lastIndex).SyntaxPosition = macFileSyntaxPosition
        InitializeMacFileData.Item(lastIndex).Switch = "volume"
        InitializeMacFileData.Item(lastIndex).Index = lastIndex
        InitializeMacFileData.Item(lastIndex).SubCommandsCollection = MacFile_Volume.InitializeMacFileVolumeData


        ' Four entries leave lastIndex at 3, so Count is 4, matching the length of the Item array.
        InitializeMacFileData.Count = lastIndex + 1
    End Function
End Module
