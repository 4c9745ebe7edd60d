''' <summary>
''' Builds the top-level bitsadmin switch list and returns it as one MyCommandItemCollection, inside
''' a With block on the function's own return value. Every entry is appended the same way: the
''' running index advances, the array grows by one slot and a new item from InitializeMyCommandItem
''' fills it. Each job switch then gets its display text, syntax position and switch text, and is
''' linked to a child list built by its own BitsAdmin initializer. Those initializers run in listing
''' order, as each entry is filled. Count is set last from the final index, so it always matches the
''' number of filled slots.
''' </summary>
Module BitsAdmin

    ''' <summary>
    ''' Builds the bitsadmin switch list: help and the job switches that have their own argument
    ''' lists. With ExtractDataOfSelectedItemOnly set they are alternatives. The leaf lists put
    ''' /rawreturn at position 2, /nowrap at 3, the job at 5 and its values from 6, so every
    ''' switch here takes position 4. The "Set" entry carries no switch: its own list holds the
    ''' /set... switches at position 4.
    ''' </summary>
    Public Function InitializeBitsAdminData() As MyCommandItemCollection

        ' With binds to the function's implicit return variable. Every member set in this block
        ' therefore lands on the value the caller receives, and no explicit Return is needed.
        With InitializeBitsAdminData
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside 0 to Count - 1, so no switch starts out selected.
            .CurrentlySelectedItemIndex = -1
            ' Starting at -1 means the first increment yields slot 0. From then on, myInd is the
            ' newest entry's array bound, its Index and, at the end, the basis of Count.
            Dim myInd As Integer = -1
            ' Held in one variable so every job switch reads the same position and it can be
            ' changed in one place. Help sets its own value instead.
            Dim mySyntaxPos As Integer = 4

            ' The steps below must keep this order. Advancing myInd before the ReDim sizes the
            ' array to include the new slot; writing .Item(myInd) first would raise an
            ' index-out-of-range error.
            myInd += 1
            ' Preserve keeps the entries already built. A plain ReDim would leave all earlier
            ' slots empty.
            ReDim Preserve .Item(myInd)
            ' The slot is filled with a new item before any property is set on it.
            .Item(myInd) = InitializeMyCommandItem()
            ' Index records the slot number, so item 0 is Help, item 1 is Add file, and so on up
            ' to 14.
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Help"
            .Item(myInd).Switch = "/?"
            ' In this list, only Help, List and Monitor set ExecuteOnDBLClick. Every other entry
            ' keeps whatever InitializeMyCommandItem gives it.
            .Item(myInd).ExecuteOnDBLClick = True
            ' Help is flagged and coloured apart from the switches, and it has no child list.
            .Item(myInd).IsHelpItem = True
            .Item(myInd).PermanentBgColor = globalHelpItemBackgroundColoR_
            ' Help follows the command name directly.
            .Item(myInd).SyntaxPosition = 2

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Add file"
            .Item(myInd).Description = "add a file to the specified job"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/addfile"
            ' The child list is built right now, not on demand. Building this top list therefore
            ' also runs every leaf initializer once.
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminAddFileData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Get completion time"
            .Item(myInd).Description = "display the time that the job took to complete"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/getcompletiontime"
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminGetCompletionTimeData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Get priority"
            .Item(myInd).Description = "display the priority of the specified job"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/getpriority"
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminGetPriorityData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Get proxy bypass list"
            .Item(myInd).Description = "display the proxy bypass list of the specified job"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/getproxybypasslist"
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminGetProxyBypassListData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Get proxy list"
            .Item(myInd).Description = "display the comma-delimited list of proxy servers of the specified job"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/getproxylist"
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminGetProxyListData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Get proxy usage"
            .Item(myInd).Description = "display the proxy usage setting of the specified job"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/getproxyusage"
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminGetProxyUsageData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Get reply data"
            .Item(myInd).Description = "display the data of the upload-reply job reply in hexadecimal"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/getreplydata"
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminGetReplyDataData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Get reply file name"
            .Item(myInd).Description = "display the path of the file that holds the reply of an upload-reply job"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/getreplyfilename"
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminGetReplyFileNameData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Info"
            .Item(myInd).Description = "display summary information about the specified job"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/info"
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminInfoData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "List"
            .Item(myInd).Description = "list the transfer jobs owned by the current user"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/list"
            ' List sets both a double-click action and its own child list. Monitor at 151 does the
            ' same.
            .Item(myInd).ExecuteOnDBLClick = True
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminListData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "List files"
            .Item(myInd).Description = "list the files in the specified job"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/listfiles"
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminListFilesData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Monitor"
            .Item(myInd).Description = "monitor the activity of the transfer jobs"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/monitor"
            .Item(myInd).ExecuteOnDBLClick = True
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminMonitorData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Remove credentials"
            .Item(myInd).Description = "remove credentials from a job"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            .Item(myInd).Switch = "/removecredentials"
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminRemoveCredentialsData()

            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = InitializeMyCommandItem()
            .Item(myInd).Index = myInd
            .Item(myInd).DisplayName = "Set job properties"
            .Item(myInd).Description = "set a property of the specified job"
            .Item(myInd).SyntaxPosition = mySyntaxPos
            ' Set is the one job entry without a Switch; its child list carries the /set...
            ' switches. Any new entry must follow the same four steps before the Count line,
            ' because Count is derived from myInd.
            .Item(myInd).SubCommandsCollection = InitializeBitsAdminSetData()

            ' Count is one more than the last index: indices 0 to 14 give 15 entries.
            .Count = myInd + 1
        End With
    End Function

End Module
