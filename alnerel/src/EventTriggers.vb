Module EventTriggers
    ' This is the command syntax:
    ' EVENTTRIGGERS [/Create | /Delete | /Query] [arguments...]
    Public Function InitializeEventTriggersData() As MyCommandItemCollection
        Dim NewMyCommandItemCollection As New MyCommandItemCollection
        NewMyCommandItemCollection.ExtractDataOfSelectedItemOnly = True                     ' This is True because we want to extract commands data from the lowest level selected item only
        NewMyCommandItemCollection.CurrentlySelectedItemIndex = -1                          ' No Command Item is currently selected
        Dim headerIndex As Integer = -1                                                     ' Set this to -1 because it will be added to before being used as an index
        globalNextSyntaxPosition_ += 1
        Dim commandSyntaxPosition As Integer = globalNextSyntaxPosition_
        headerIndex += 1
        ' Every sub-command initializer adds one to the shared counter. Resetting it before each
        ' call makes all three collections number from the same start. Example: with 5 on entry
        ' the counter becomes 6. Create's first item then gets 8, and after each reset Delete's
        ' and Query's first items get 8 as well.
        globalNextSyntaxPosition_ = commandSyntaxPosition    ' This stays the same for sub commands
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        ' Fields are written straight into the new slot instead of going through
        ' InitializeMyCommandItem, so these entries carry only what is set here plus the type's
        ' defaults.
        NewMyCommandItemCollection.Item(headerIndex).DisplayName = "Create"
        NewMyCommandItemCollection.Item(headerIndex).FullName = "Create a new Event Trigger"
        NewMyCommandItemCollection.Item(headerIndex).SyntaxPosition = commandSyntaxPosition
        NewMyCommandItemCollection.Item(headerIndex).Switch = "/Create"
        NewMyCommandItemCollection.Item(headerIndex).Index = headerIndex
        NewMyCommandItemCollection.Item(headerIndex).SubCommandsCollection = EventTriggers_Create.InitializeEventTriggersCreateData()

        headerIndex += 1
        globalNextSyntaxPosition_ = commandSyntaxPosition    ' This stays the same for sub commands
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex).DisplayName = "Delete"
        NewMyCommandItemCollection.Item(headerIndex).FullName = "Delete an Event Trigger"
        NewMyCommandItemCollection.Item(headerIndex).SyntaxPosition = commandSyntaxPosition
        NewMyCommandItemCollection.Item(headerIndex).Switch = "/Delete"
        NewMyCommandItemCollection.Item(headerIndex).Index = headerIndex
        NewMyCommandItemCollection.Item(headerIndex).SubCommandsCollection = EventTriggers_Delete.InitializeEventTriggersDeleteData()

        headerIndex += 1
        globalNextSyntaxPosition_ = commandSyntaxPosition    ' This stays the same for sub commands
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        NewMyCommandItemCollection.Item(headerIndex).DisplayName = "Query"
        NewMyCommandItemCollection.Item(headerIndex).FullName = "Display the Event Trigger properties and settings"
        NewMyCommandItemCollection.Item(headerIndex).SyntaxPosition = commandSyntaxPosition
        NewMyCommandItemCollection.Item(headerIndex).Switch = "/Query"
        NewMyCommandItemCollection.Item(headerIndex).Index = headerIndex
        ' Only Query and Help are marked to run on double-click; Create and Delete are not.
        NewMyCommandItemCollection.Item(headerIndex).ExecuteOnDBLClick = True                ' Execute on Double Click
        NewMyCommandItemCollection.Item(headerIndex).SubCommandsCollection = EventTriggers_Query.InitializeEventTriggersQueryData()

        headerIndex += 1
        globalNextSyntaxPosition_ = commandSyntaxPosition    ' This stays the same for sub commands
        ReDim Preserve NewMyCommandItemCollection.Item(headerIndex)
        ' Unlike the Help items in the sub-command lists, this entry sets neither IsHelpItem nor a
        ' background colour.
        NewMyCommandItemCollection.Item(headerIndex).DisplayName = "Help"
        NewMyCommandItemCollection.Item(headerIndex).SyntaxPosition = commandSyntaxPosition
        NewMyCommandItemCollection.Item(headerIndex).Switch = "/?"
        NewMyCommandItemCollection.Item(headerIndex).Index = headerIndex
        NewMyCommandItemCollection.Item(headerIndex).ExecuteOnDBLClick = True                ' Execute on Double Click

        NewMyCommandItemCollection.Count = headerIndex + 1
        Return NewMyCommandItemCollection
    End Function
End Module
