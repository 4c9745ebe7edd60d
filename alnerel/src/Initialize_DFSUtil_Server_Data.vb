Option Strict Off
Option Explicit On
Module Initialize_DFSUtil_Server_Data
    ''' <summary>
    ''' Top of the server branch: a Registry choice that leads to the registry keys, plus Help.
    ''' </summary>
    Public Function InitializeDFSUtilServerData() As MyCommandItemCollection
        'a collection is used
        'to represent the options appearing to the right of the filename in the selected command
        Dim Co As New MyCommandItemCollection
        ' The shared syntax counter was raised by one just above and is lowered again at the end
        ' of this function.
        Co.ExtractDataOfSelectedItemOnly = True
        Co.CurrentlySelectedItemIndex = -1
        Dim i As Integer

        i = -1

        'Get the Syntax position for the item
        'The syntax Position is used to order the options in the commandline
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)

        ' The registry subtree below is built while the counter is still raised, so it lands one
        ' position deeper. For example, a counter of 3 on entry gives Registry and Help 4, the
        ' registry key choices 5, and leaf inputs 6 and up.
        Co.Item(i).DisplayName = "Registry"
        Co.Item(i).Description = "Set/Reset/View registry keys of a server"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "registry"
        Co.Item(i).Index = i
        'Get subcommands to the registry branch

        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistryData()

        'Help item

        'increase i by one
        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)
        Co.Item(i).DisplayName = "Help"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "/?"
        Co.Item(i).ExecuteOnDBLClick = True
        Co.Item(i).Index = i
        'Initialize the count to the number of items
        Co.Count = i + 1

        ' Undoes the raise made on entry, so the next branch the caller builds starts at the same
        ' depth. If a nested builder throws, this line is never reached.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        'Return the completed item
        InitializeDFSUtilServerData = Co
    End Function

End Module
