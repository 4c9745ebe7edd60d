' Builds the menu level for the tiering commands: five commands that each hold a child collection,
' plus a Help entry. globalNextSyntaxPosition_ is raised by one on entry and restored on exit.
' Every item here is stamped with the raised value, and the child builders run while it is raised.
' Commands that take the same arguments share a builder. Each call to a builder returns its own
' new collection.
Imports ComponentBusinessLogic
Module FSUtil_Tiering
    Public Function InitializeFSUtilTieringData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As New MyCommandItemCollection
        myMyCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid index range 0..Count-1, so no entry starts out selected.
        myMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        ' This increment must come before the first child builder is called, because child
        ' builders read the global while it is raised. The decrement at the end returns the global
        ' to its entry value, so sibling levels built later are not shifted.
        globalNextSyntaxPosition_ += 1
        With myMyCommandItemCollection
            i += 1
            ' ReDim Preserve grows the array by one slot and keeps the entries already filled.
            ' Each block therefore relies on i having just been advanced.
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Query flags"
            .Item(i).Description = "Display the tiering behavior flags of a volume"
            .Item(i).Switch = "queryflags"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilTieringQueryFlagsData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Set flags"
            .Item(i).Description = "Enable tiering behavior flags of a volume"
            .Item(i).Switch = "setflags"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilTieringSetFlagsData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Clear flags"
            .Item(i).Description = "Disable tiering behavior flags of a volume"
            .Item(i).Switch = "clearflags"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            ' Clear flags is given a collection from the same builder as Set flags, so the two
            ' commands take the same arguments.
            .Item(i).SubCommandsCollection = InitializeFSUtilTieringSetFlagsData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Tier list"
            .Item(i).Description = "List the storage tiers associated with a volume"
            .Item(i).Switch = "tierlist"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            ' Tier list and Region list reuse the Query flags builder.
            .Item(i).SubCommandsCollection = InitializeFSUtilTieringQueryFlagsData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Region list"
            .Item(i).Description = "List the regions of a volume and their respective storage tiers"
            .Item(i).Switch = "regionlist"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeFSUtilTieringQueryFlagsData()

            ' Help has no Switch text, no Description and no child collection. ExecuteOnDBLClick
            ' is set so that a double-click runs it directly.
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = ""
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).Index = i

            ' i holds the last filled index, so Count is i + 1. With six entries, i is 5 and Count
            ' is 6.
            .Count = i + 1
        End With
        globalNextSyntaxPosition_ -= 1
        Return myMyCommandItemCollection
    End Function
End Module
