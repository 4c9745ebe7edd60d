' Builds the menu data for the Netsh IPSecurity Static Delete level as one fixed seven-entry
' collection. The first entry is a leaf for the "all" switch and the last is help. The five
' entries in between each carry a child collection, returned by the per-object initializers in the
' IPSecurity static commands file. Those child initializers run while the parent entries are being
' filled, so a single call builds the whole delete subtree at once.
Imports Microsoft.Win32
Imports System.Net.IPAddress
Imports System.Runtime.InteropServices

#Region "General Netsh IPSecurity Static Delete Commands"
#Region "Netsh IPSecurity Static Delete Definitions"

Module IPSecurity_Static_Delete
    Public Function InitializeNetshIPSecurityStaticDeleteData() As MyCommandItemCollection
        Dim callerData As MyCommandItemCollection
        ' Count is set before the ReDim because the array bound is derived from it: Count 7 gives
        ' slots Item(0) through Item(6), and each entry's Index below is written to match its
        ' slot.
        callerData.Count = 7
        ReDim callerData.Item(callerData.Count - 1)
        ' Only this level of the delete tree sets this flag True. Every child collection built
        ' below sets it False and also sets IsEndOfBranch, which this level leaves unset.
        callerData.ExtractDataOfSelectedItemOnly = True
        ' -1 starts the collection with no entry selected, as every collection built in these
        ' files does.
        callerData.CurrentlySelectedItemIndex = -1
' Netsh IPSecurity Static Delete 
        callerData.ParentName = "Netsh IPSecurity Static Delete"

' Beginning of definitions in Netsh IPSecurity Static Delete 
        callerData.Item(0).DisplayName = "All"
        callerData.Item(0).FullName = "All Policies, Filter Lists, and Filter Actions"
        callerData.Item(0).Switch = "all"
        ' All seven entries here share SyntaxPosition 6, one below the 7 where each child
        ' collection's own items start.
        callerData.Item(0).SyntaxPosition = 6
        callerData.Item(0).Index = 0
        callerData.Item(0).ExecuteOnDBLClick = True
        ' This entry and Help are the only two with no SubCommandsCollection, and only this one is
        ' marked IsLeaf.
        callerData.Item(0).IsLeaf = True

        callerData.Item(1).DisplayName = "Filter"
        callerData.Item(1).Switch = "filter"
        callerData.Item(1).SyntaxPosition = 6
        callerData.Item(1).Index = 1
        ' Each call builds and returns a fresh child collection while the parent is being built.
        ' Adding another object type means a new initializer, a larger Count and a matching Index.
        callerData.Item(1).SubCommandsCollection = InitializeNetshIPSecurityStaticDeleteFilterData()

        callerData.Item(2).DisplayName = "Filter action"
        callerData.Item(2).Switch = "filteraction"
        callerData.Item(2).SyntaxPosition = 6
        callerData.Item(2).Index = 2
        callerData.Item(2).SubCommandsCollection = InitializeNetshIPSecurityStaticDeleteFilterActionData()

        callerData.Item(3).DisplayName = "Filter list"
        callerData.Item(3).Switch = "filterlist"
        callerData.Item(3).SyntaxPosition = 6
        callerData.Item(3).Index = 3
        callerData.Item(3).SubCommandsCollection = InitializeNetshIPSecurityStaticDeleteFilterListData()

        callerData.Item(4).DisplayName = "Policy"
        callerData.Item(4).Switch = "policy"
        callerData.Item(4).SyntaxPosition = 6
        callerData.Item(4).Index = 4
        callerData.Item(4).SubCommandsCollection = InitializeNetshIPSecurityStaticDeletePolicyData()

        callerData.Item(5).DisplayName = "Rule"
        callerData.Item(5).Switch = "rule"
        callerData.Item(5).SyntaxPosition = 6
        callerData.Item(5).Index = 5
        callerData.Item(5).SubCommandsCollection = InitializeNetshIPSecurityStaticDeleteRuleData()

        callerData.Item(6).DisplayName = "Help"
        callerData.Item(6).Switch = "?"
        callerData.Item(6).SyntaxPosition = 6
        callerData.Item(6).Index = 6
        callerData.Item(6).ExecuteOnDBLClick = True

        InitializeNetshIPSecurityStaticDeleteData = callerData
    End Function

End Module

#Region "General Netsh IPSecurity Static Delete ----> Data gatherers"
#End Region
#Region "Netsh IPSecurity Static Delete ----> Specific Data gatherers / Data definitions"
#End Region 'Netsh IPSecurity Static Delete ---> specific definitions
#End Region 'IPSecurity_Static_Delete
#End Region 'General Netsh IPSecurity Static Delete Commands
