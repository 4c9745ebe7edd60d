''' <summary>
''' Builds the first menu level for scheduling, with entries for adding, deleting and showing
''' schedules. Each entry is reset through Functions.InitializeMyCommandItem and given its index and
''' syntax position 2. Each entry also gets the sub-collection returned by the matching At_Add,
''' At_Delete or At_Show initializer, which runs at once. Those initializers run in that order, so
''' At_Delete and At_Show read globalNextSyntaxPosition_ after the earlier calls have raised it.
''' </summary>
Module At
    Public Function InitializeAtData() As MyCommandItemCollection

        Dim myCommandItemCollection_ As New MyCommandItemCollection
        ReDim myCommandItemCollection_.Item(25)

        myCommandItemCollection_.ExtractDataOfSelectedItemOnly = True
        myCommandItemCollection_.CurrentlySelectedItemIndex = -1

        Dim objCommandItem As New MyCommandItem
        Dim index As Int32 = -1

        Dim CurrentSyntaxPosition As Int32 = 2

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Add schedule"
            .SubCommandsCollection = At_Add.InitializeAtAddData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Delete schedule"
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = At_Delete.InitializeAtDeleteData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Show schedules"
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = At_Show.InitializeAtShowData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        ' The array was sized to 26 slots. With three entries the index ends at 2, so this trims
        ' the array to slots 0 to 2 and Count becomes 3.
        ReDim Preserve myCommandItemCollection_.Item(index)
        myCommandItemCollection_.Count = index + 1

        Return myCommandItemCollection_

    End Function


End Module
