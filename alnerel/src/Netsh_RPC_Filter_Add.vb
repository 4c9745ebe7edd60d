' Builds the choice list under the RPC filter add command: rule, help, condition and filter
' entries. The user picks one of them, because ExtractDataOfSelectedItemOnly is True. Rule and
' condition each get a child list from their own builder, while help and filter run on double
' click and have no child list. All four entries share one syntax position taken from the global
' counter. The global is set back to that value before each entry, so each child builder starts
' from the same base.
Option Strict Off
Option Explicit On

Module Netsh_RPC_Filter_Add
#Region "VARIABLES"
#End Region
#Region "FUNCTIONS"

    Function InitializeNetshRPCFilterAddData() As MyCommandItemCollection
        Dim filter_add As MyCommandItemCollection
        filter_add.ExtractDataOfSelectedItemOnly = True
        filter_add.CurrentlySelectedItemIndex = -1

        Dim counter As Int32
        ' counter starts at -1 and is raised before each entry, so the first entry lands at index
        ' 0 and ReDim Preserve grows the array by one slot while keeping the entries already
        ' stored.
        counter = -1

        'Increment the main counter
        globalNextSyntaxPosition_ += 1
        'Declare a local counter using the main counter
        Dim counter1 As Int32 = globalNextSyntaxPosition_

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'RULE
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        counter += 1
        globalNextSyntaxPosition_ = counter1
        ReDim Preserve filter_add.Item(counter)
        filter_add.Item(counter).DisplayName = "Rule"
        filter_add.Item(counter).FullName = "rule to specify an action when a given condition is met"
        filter_add.Item(counter).SyntaxPosition = counter1
        filter_add.Item(counter).Switch = "rule"
        filter_add.Item(counter).Index = counter
        filter_add.Item(counter).SubCommandsCollection = InitializeNetshRPCFilterAddRuleData()

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'HELP
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        counter += 1
        globalNextSyntaxPosition_ = counter1
        ReDim Preserve filter_add.Item(counter)
        filter_add.Item(counter).DisplayName = "Help"
        filter_add.Item(counter).SyntaxPosition = counter1
        filter_add.Item(counter).Switch = "?"
        filter_add.Item(counter).Index = counter
        filter_add.Item(counter).ExecuteOnDBLClick = True
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'CONDITION
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        counter += 1
        ' Example: if the global was 3 on entry, it became 4 and counter1 is 4; the rule builder
        ' then left the global at 5, and this reset puts it back to 4 so the condition builder
        ' also numbers its first field 6 instead of 7.
        globalNextSyntaxPosition_ = counter1
        ReDim Preserve filter_add.Item(counter)
        filter_add.Item(counter).DisplayName = "Condition"
        filter_add.Item(counter).FullName = "condition that must be met so that a filtering rule can be applied"
        filter_add.Item(counter).SyntaxPosition = counter1
        filter_add.Item(counter).Switch = "condition"
        filter_add.Item(counter).Index = counter
        filter_add.Item(counter).SubCommandsCollection = InitializeNetshRPCFilterAddConditionData()

        counter += 1
        globalNextSyntaxPosition_ = counter1
        ReDim Preserve filter_add.Item(counter)
        filter_add.Item(counter).DisplayName = "Filter"
        filter_add.Item(counter).FullName = "RPC Firewall Filter"
        filter_add.Item(counter).SyntaxPosition = counter1
        filter_add.Item(counter).Switch = "filter"
        filter_add.Item(counter).Index = counter
        filter_add.Item(counter).ExecuteOnDBLClick = True

        ' Count is set once at the end from the last index, here 3, giving 4.
        filter_add.Count = counter + 1

        InitializeNetshRPCFilterAddData = filter_add
    End Function
#End Region
End Module
