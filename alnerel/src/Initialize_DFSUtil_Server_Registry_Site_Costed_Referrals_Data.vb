' Describes the SiteCostedReferrals registry choices as a menu level rather than a field list, so
' the user picks one item and each sibling carries its own sub-collection. All four items share a
' single syntax position. The only state it touches is globalNextSyntaxPosition_.
Option Explicit On
Option Strict On
Module Initialize_DFSUtil_Server_Registry_Site_Costed_Referrals_Data

    ''' <summary>
    ''' Builds the Display, Set, Reset and Help entries for SiteCostedReferrals. It raises
    ''' globalNextSyntaxPosition_ for its own items and sub-builders, then lowers it before returning,
    ''' so the caller's next sibling sees the original depth.
    ''' </summary>
    Function InitializeDFSUtilServerRegistrySiteCostedReferralsData() As MyCommandItemCollection
        Dim myCommandItemCollectioN_ As MyCommandItemCollection = Nothing
        With myCommandItemCollectioN_
            .ExtractDataOfSelectedItemOnly = True   'do not extract data from subitems. Primary command - has no decendants
            .CurrentlySelectedItemIndex = -1
            Dim indeX As Integer = -1
            ' Example: entering at 2 raises the global to 3, all four items get position 3, and
            ' each sub-builder below reads 3 as its starting depth.
            globalNextSyntaxPosition_ += 1

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Display"
            .Item(indeX).Description = "display the registry key SiteCostedReferrals in the server"
            .Item(indeX).SyntaxPosition = globalNextSyntaxPosition_
            .Item(indeX).Switch = ""
            .Item(indeX).Index = indeX
            ' Display, Set and Reset each make a separate call to the same builder, so each item
            ' gets the result of its own call.
            .Item(indeX).SubCommandsCollection = InitializeDFSUtilServerRegistryDFSDNSConfigDisplayData()

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Set"
            .Item(indeX).Description = "Set the SiteCostedReferrals key in server registry"
            .Item(indeX).SyntaxPosition = globalNextSyntaxPosition_
            .Item(indeX).Switch = "set"
            .Item(indeX).Index = indeX
            .Item(indeX).SubCommandsCollection = InitializeDFSUtilServerRegistryDFSDNSConfigDisplayData()

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Reset"
            .Item(indeX).Description = "Reset the SiteCostedReferrals key in server registry"
            .Item(indeX).SyntaxPosition = globalNextSyntaxPosition_
            .Item(indeX).Switch = "reset"
            .Item(indeX).Index = indeX
            .Item(indeX).SubCommandsCollection = InitializeDFSUtilServerRegistryDFSDNSConfigDisplayData()

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Help"
            .Item(indeX).SyntaxPosition = globalNextSyntaxPosition_
            .Item(indeX).Switch = "/?"
            .Item(indeX).ExecuteOnDBLClick = True
            ' Help has no sub-collection, and double-clicking it runs the /? switch.
            .Item(indeX).Index = indeX

            .Count = indeX + 1
            ' If a sub-builder throws, this line is not reached and the global stays one higher
            ' than on entry.
            globalNextSyntaxPosition_ -= 1
        End With
        Return myCommandItemCollectioN_
    End Function

End Module
