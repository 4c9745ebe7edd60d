''' <summary>
''' Builds the menu collection for group membership evaluation: a launch entry, a Clear credentials
''' command, five entries that open nested collections, and Help and Quit. Like the DS behavior
''' menu, it raises globalNextSyntaxPosition_ by one before calling the nested builders, so
''' InitializeNTDSUtilityGroupMembershipRunData and the others read the raised value as their base.
''' It lowers the global again before returning. Entries are written straight into the grown Item
''' array, and Count is set from the last index at the end.
''' </summary>
Module Initialize_NTDSUtility_Group_Membership_Evaluation_Data
    Function InitializeNTDSUtilityGroupMembershipEvaluationData() As MyCommandItemCollection
        Dim output As New MyCommandItemCollection
        output.ExtractDataOfSelectedItemOnly = True
        output.CurrentlySelectedItemIndex = -1
        ' Starts at -1 so that the first increment addresses entry 0.
        Dim myCount As Integer = -1

        globalNextSyntaxPosition_ += 1 'increase our syntax position so that parameter displays indent

        myCount += 1
        ' ReDim Preserve keeps the entries already written while adding one slot for this block.
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = ">Launch->"
        output.Item(myCount).Switch = "Group membership evaluation"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).ExecuteOnDBLClick = True

        myCount += 1
        ReDim Preserve output.Item(myCount)
        ' Clear credentials runs on double-click rather than opening a nested collection.
        output.Item(myCount).DisplayName = "Clear credentials"
        output.Item(myCount).Description = "Clear prior connection credentials"
        output.Item(myCount).Switch = "Clear credentials"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).ExecuteOnDBLClick = True

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "Run token eval"
        output.Item(myCount).Description = "Run token evaluation for a principal in a domain"
        output.Item(myCount).Switch = "Run"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        ' With n on entry, this menu's entries sit at n+1, so the Run collection's Principal and
        ' Domain get n+2 and n+3.
        output.Item(myCount).SubCommandsCollection = InitializeNTDSUtilityGroupMembershipRunData()

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "Set account DC"
        output.Item(myCount).Description = "Set the Active Directory Domain Controller used in account domain"
        output.Item(myCount).Switch = "Set account dc"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).SubCommandsCollection = InitializeNTDSUtilityGroupMembershipSetAccountDCData()

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "Set credentials"
        output.Item(myCount).Switch = "Set credentials"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).SubCommandsCollection = InitializeNTDSUtilityGroupMembershipSetCredentialsData()

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "Set G catalog"
        output.Item(myCount).Description = "Set the Global Catalog used"
        output.Item(myCount).Switch = "Set global catalog"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).SubCommandsCollection = InitializeNTDSUtilityGroupMembershipSetGlobalCatalogData()

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "Set resource DC"
        output.Item(myCount).Description = "Set the Active Directory Domain Controller used in a resource domain"
        output.Item(myCount).Switch = "Set resource dc"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).SubCommandsCollection = InitializeNTDSUtilityGroupMembershipSetAccountDCData()

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "Verbose"
        output.Item(myCount).Description = "Turn verbose mode on/off"
        output.Item(myCount).Switch = "Verbose"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        ' The Verbose builder also runs while the global is raised, so its On/Off combo box gets
        ' n+2.
        output.Item(myCount).SubCommandsCollection = InitializeNTDSUtilityGroupMembershipVerboseData()

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "Help"
        output.Item(myCount).Switch = "Help"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).ExecuteOnDBLClick = True
        ' Help and Quit are the only entries here marked IsLeaf; they run on double-click and open
        ' no nested collection.
        output.Item(myCount).IsLeaf = True

        myCount += 1
        ReDim Preserve output.Item(myCount)
        output.Item(myCount).DisplayName = "<-Quit<"
        output.Item(myCount).Switch = "Quit"
        output.Item(myCount).SyntaxPosition = globalNextSyntaxPosition_
        output.Item(myCount).Index = myCount
        output.Item(myCount).ExecuteOnDBLClick = True
        output.Item(myCount).IsLeaf = True

        ' Nine entries leave myCount at 8, so Count becomes 9.
        output.Count = myCount + 1

        ' This must come after every nested builder call, because lowering the global earlier
        ' would give the later submenus the caller's base instead of n+1.
        globalNextSyntaxPosition_ -= 1 'decrease our syntax position so that parameter displays indent

        Return output
    End Function
End Module
