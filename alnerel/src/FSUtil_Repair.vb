''' <summary>
''' Builds the repair menu: seven entries, six with a switch word and an argument list from a
''' sibling builder, plus a Help entry with no switch and no sub-list. It raises
''' globalNextSyntaxPosition_ by one before any sub-list is built and lowers it again before
''' returning. As a result, every entry shares the raised position, and each sub-list numbers its
''' own arguments from there.
''' </summary>
Module FSUtil_Repair

    Public Function InitializeFSUtilRepairData() As MyCommandItemCollection
        Dim thisCollection As MyCommandItemCollection
        Dim countr As Integer
        ' Assigning Nothing gives a value whose fields are all at their defaults, so Item starts
        ' with no array and the first ReDim Preserve creates it with one slot.
        thisCollection = Nothing
        thisCollection.ExtractDataOfSelectedItemOnly = True
        thisCollection.CurrentlySelectedItemIndex = -1
        countr = -1
        ' The raise comes before the first sub-list builder runs because the leaf builders read
        ' the global and number their arguments from it. For example, with the global at 2 on
        ' entry, the entries here take 3 and the wait arguments take 4 to 6.
        globalNextSyntaxPosition_ += 1
        countr += 1
        ' Each entry grows the array by one and then fills the new slot's fields in place, so
        ' countr stays equal to the last valid index and to the Index written to the entry.
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr).DisplayName = "Enumerate"
        thisCollection.Item(countr).Description = "Enumerate the entries of a volume's corruption log"
        thisCollection.Item(countr).Switch = "enumerate"
        thisCollection.Item(countr).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(countr).ExecuteOnDBLClick = True
        thisCollection.Item(countr).Index = countr
        thisCollection.Item(countr).SubCommandsCollection = InitializeFSUtilRepairEnumerateData()

        countr += 1
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr).DisplayName = "Initiate"
        thisCollection.Item(countr).Description = "Initiate the repair of a file"
        thisCollection.Item(countr).Switch = "initiate"
        thisCollection.Item(countr).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(countr).Index = countr
        thisCollection.Item(countr).SubCommandsCollection = InitializeFSUtilRepairInitiateData()

        countr += 1
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr).DisplayName = "Query"
        thisCollection.Item(countr).Description = "Query the self healing state of the volume"
        thisCollection.Item(countr).Switch = "query"
        thisCollection.Item(countr).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(countr).Index = countr
        thisCollection.Item(countr).SubCommandsCollection = InitializeFSUtilRepairQueryData()

        countr += 1
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr).DisplayName = "Set"
        thisCollection.Item(countr).Description = "Set the self healing state of the volume"
        thisCollection.Item(countr).Switch = "set"
        thisCollection.Item(countr).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(countr).Index = countr
        thisCollection.Item(countr).SubCommandsCollection = InitializeFSUtilRepairSetData()

        countr += 1
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr).DisplayName = "Corruption state"
        thisCollection.Item(countr).Description = "Query the corruption state of the volume(s)"
        thisCollection.Item(countr).Switch = "state"
        thisCollection.Item(countr).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(countr).Index = countr
        thisCollection.Item(countr).SubCommandsCollection = InitializeFSUtilRepairStateData()

        countr += 1
        ReDim Preserve thisCollection.Item(countr)
        thisCollection.Item(countr).DisplayName = "Wait"
        thisCollection.Item(countr).Description = "Wait for repair(s) to complete"
        thisCollection.Item(countr).Switch = "wait"
        thisCollection.Item(countr).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(countr).Index = countr
        thisCollection.Item(countr).SubCommandsCollection = InitializeFSUtilRepairWaitData()

        countr += 1
        ReDim Preserve thisCollection.Item(countr)
        ' Help gets no SubCommandsCollection and a blank Switch; like Enumerate, it sets
        ' ExecuteOnDBLClick.
        thisCollection.Item(countr).DisplayName = "Help"
        thisCollection.Item(countr).SyntaxPosition = globalNextSyntaxPosition_
        thisCollection.Item(countr).Switch = ""
        thisCollection.Item(countr).ExecuteOnDBLClick = True
        thisCollection.Item(countr).Index = countr

        ' countr ends at 6, so Count is 7.
        thisCollection.Count = countr + 1

        ' Undoing the raise returns the global to the value the caller set, so menus built after
        ' this one number from the same base.
        globalNextSyntaxPosition_ -= 1

        InitializeFSUtilRepairData = thisCollection

    End Function

End Module
