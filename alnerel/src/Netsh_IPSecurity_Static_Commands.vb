' Builds the option lists for the innermost IPSecurity static command levels. These are the
' filter, filter action, filter list, policy and rule levels that the delete menu links to, plus
' export policy, import policy and restore policy examples. Each function sizes a
' MyCommandItemCollection from a fixed Count, marks it as the end of a branch with nothing
' selected, and stores one MyCommandItem per switch. Each item gets its input control, quoting
' flag, required flag, background colour and SyntaxPosition, and every function ends with a help
' item. The functions keep no state of their own, but they read the shared global colour values
' and the yes/no combo list. Three of them call IncrementComboIndex in the same fixed order to
' fill a one-entry combo.
Imports Microsoft.Win32
Imports System.Net.IPAddress
Imports Microsoft.VisualBasic.FileIO.FileSystem

#Region "General Netsh IPSecurity Static Commands"
#Region "General Netsh IPSecurity Static ---> Netsh IPSecurity Static Set Definitions"
#Region "General Netsh IPSecurity Static ---> Netsh IPSecurity Static Set Specific Definitions"


Module IPSecurity_Static_Delete_Filter

    ''' <summary>
    ''' Fills ten slots, Index 0 to 9: nine filter switches plus help. Only the filter list, source
    ''' address and destination address are marked IsRequired; the rest may be left empty.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticDeleteFilterData() As MyCommandItemCollection
        Dim callerData As MyCommandItemCollection
        callerData.Count = 10
        ReDim callerData.Item(callerData.Count - 1)
        callerData.ExtractDataOfSelectedItemOnly = False
        ' Every child collection in this file sets IsEndOfBranch True together with
        ' ExtractDataOfSelectedItemOnly False, the reverse of the delete menu above it.
        callerData.IsEndOfBranch = True
        callerData.CurrentlySelectedItemIndex = -1
' Netsh IPSecurity Static Delete Filter 
        callerData.ParentName = "Netsh IPSecurity Static Delete Filter"
        ' Each item is built in its own New MyCommandItem, filled inside a With block and then
        ' stored into its slot. The slot number and the .Index written inside the block are
        ' separate literals and must be kept equal by hand.
        Dim tempVar As New MyCommandItem
        With tempVar
            .Index = 0
            .DisplayName = "Filter List"
            .Switch = "filterlist="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition does not follow Index here. By position the order is filter list 7,
            ' source address 8, destination address 9, protocol 10, source mask 11, destination
            ' mask 12, source port 13, destination port 14, mirrored 15, help 16.
            .SyntaxPosition = 7
        End With
        callerData.Item(0) = tempVar

        Dim tempVar2 As New MyCommandItem
        With tempVar2
            .Index = 1
            .DisplayName = "Source Address"
            .Switch = "srcaddr="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        callerData.Item(1) = tempVar2

        Dim tempVar3 As New MyCommandItem
        With tempVar3
            .Index = 2
            .DisplayName = "Source Mask"
            .Switch = "srcmask="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Source Mask is Index 2 but position 11, so both masks sit after the protocol's 10
            ' rather than beside their addresses at 8 and 9.
            .SyntaxPosition = 11
        End With

        callerData.Item(2) = tempVar3

        Dim tempVar4 As New MyCommandItem
        With tempVar4
            .Index = 3
            .DisplayName = "Destination Address"
            .Switch = "dstaddr="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Destination Address is Index 3 but position 9, directly after the source address's
            ' 8, because the two masks were moved later in the position order.
            .SyntaxPosition = 9
        End With

        callerData.Item(3) = tempVar4

        Dim tempVar5 As New MyCommandItem
        With tempVar5
            .Index = 4
            .DisplayName = "Destination Mask"
            .Switch = "dstmask="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        callerData.Item(4) = tempVar5

        Dim tempVar6 As New MyCommandItem
        With tempVar6
            .Index = 5
            .DisplayName = "Protocol"
            .Switch = "protocol="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' New MyComboBoxItemStruct(4) {} gives an upper bound of 4, so there are five slots, 0
            ' to 4, matching Count 5. Adding a protocol means raising both the bound and Count.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(4) {}
            .ComboBoxItems.Count = 5
            .ComboBoxItems.Item(0).DisplayName = "Any"
            .ComboBoxItems.Item(0).Switch = "ANY"
            .ComboBoxItems.Item(1).DisplayName = "ICMP"
            .ComboBoxItems.Item(1).Switch = "ICMP"
            .ComboBoxItems.Item(2).DisplayName = "TCP"
            .ComboBoxItems.Item(2).Switch = "TCP"
            .ComboBoxItems.Item(3).DisplayName = "UDP"
            .ComboBoxItems.Item(3).Switch = "UDP"
            .ComboBoxItems.Item(4).DisplayName = "RAW"
            .ComboBoxItems.Item(4).Switch = "RAW"
            ' Protocol sets AutoQuote like the text items do, whereas Mirrored below does not.
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        callerData.Item(5) = tempVar6

        Dim tempVar7 As New MyCommandItem
        With tempVar7
            .Index = 6
            .DisplayName = "Source Port"
            .Switch = "srcport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        callerData.Item(6) = tempVar7

        Dim tempVar8 As New MyCommandItem
        With tempVar8
            .Index = 7
            .DisplayName = "Destination Port"
            .Switch = "dstport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 14
        End With
        callerData.Item(7) = tempVar8

        Dim tempVar9 As New MyCommandItem
        With tempVar9
            .Index = 8
            .DisplayName = "Mirrored"
            .Switch = "mirrored="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Mirrored takes its entries from the shared yesNoCombO_ list instead of building its
            ' own array. It sets neither AutoQuote nor IsRequired.
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 15
        End With
        callerData.Item(8) = tempVar9

        Dim tempVar10 As New MyCommandItem
        With tempVar10
            .Index = 9
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            ' The help item has no InputControlType. It is marked IsHelpItem with the help
            ' background colour instead of the group colour the value items use, and it takes the
            ' last position, 16.
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 16
        End With
        callerData.Item(9) = tempVar10

        InitializeNetshIPSecurityStaticDeleteFilterData = callerData
    End Function
End Module
Module IPSecurity_Static_Delete_FilterAction
    ''' <summary>
    ''' Builds two slots: a name selector and help. The filter list and policy functions below
    ''' repeat this shape exactly, apart from ParentName and the combo label.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticDeleteFilterActionData() As MyCommandItemCollection
        Dim callerData As MyCommandItemCollection
        callerData.Count = 2
        ReDim callerData.Item(callerData.Count - 1)
        callerData.ExtractDataOfSelectedItemOnly = False
        callerData.IsEndOfBranch = True
        callerData.CurrentlySelectedItemIndex = -1
' Netsh IPSecurity Static Delete FilterAction 
        callerData.ParentName = "Netsh IPSecurity Static Delete FilterAction"
        Dim tempVar As New MyCommandItem
        With tempVar
            .Index = 0
            .DisplayName = "Name"
            ' TextAndComboBox pairs free text with a combo. Only TextboxOnlySwitch "name=" is set
            ' here, with no Switch, while the combo's single entry carries its own switch text, "
            ' all", with a leading space.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            .IsRequired = True
            .TextboxOnlySwitch = "name="
            ' The array has one slot (index 0) and Count is 1, so each IncrementComboIndex(False,
            ' True) call below must yield 0 for its write to stay in range.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
            .ComboBoxItems.Count = 1
            ' IncrementComboIndex is first called with True and its result discarded, then once
            ' for each field with False. The filter list and policy functions keep these three
            ' calls in the same order.
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All filter actions"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = " all"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        callerData.Item(0) = tempVar

        Dim tempVar2 As New MyCommandItem
        With tempVar2
            .Index = 1
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help takes position 9, while the name item took 7. The filter list and policy
            ' functions use the same two positions.
            .SyntaxPosition = 9
        End With
        callerData.Item(1) = tempVar2

        InitializeNetshIPSecurityStaticDeleteFilterActionData = callerData
    End Function
End Module
Module IPSecurity_Static_Delete_FilterList
    ''' <summary>
    ''' Same two-item shape as the filter action function; only ParentName and the combo label
    ''' differ, so keeping the two in step means editing both.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticDeleteFilterListData() As MyCommandItemCollection
        Dim callerData As MyCommandItemCollection
        callerData.Count = 2
        ReDim callerData.Item(callerData.Count - 1)
        callerData.ExtractDataOfSelectedItemOnly = False
        callerData.IsEndOfBranch = True
        callerData.CurrentlySelectedItemIndex = -1
' Netsh IPSecurity Static Delete FilterList 
        callerData.ParentName = "Netsh IPSecurity Static Delete FilterList"
        Dim tempVar As New MyCommandItem
        With tempVar
            .Index = 0
            .DisplayName = "Name"
            .TextboxOnlySwitch = "name="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            .IsRequired = True
            .ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
            .ComboBoxItems.Count = 1
            ' Same three-call IncrementComboIndex sequence as in filter action. The one-slot array
            ' again requires index 0 from both indexed calls.
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All Filter lists"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = " all"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        callerData.Item(0) = tempVar

        Dim tempVar2 As New MyCommandItem
        With tempVar2
            .Index = 1
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With
        callerData.Item(1) = tempVar2

        InitializeNetshIPSecurityStaticDeleteFilterListData = callerData
    End Function

End Module
Module IPSecurity_Static_Delete_Policy
    ''' <summary>
    ''' The third copy of the name-plus-help shape, labelled for policies. Its combo entry again
    ''' writes " all" with a leading space.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticDeletePolicyData() As MyCommandItemCollection
        Dim callerData As MyCommandItemCollection
        callerData.Count = 2
        ReDim callerData.Item(callerData.Count - 1)
        callerData.ExtractDataOfSelectedItemOnly = False
        callerData.IsEndOfBranch = True
        callerData.CurrentlySelectedItemIndex = -1
' Netsh IPSecurity Static Delete Policy 
        callerData.ParentName = "Netsh IPSecurity Static Delete Policy"
        Dim tempVar As New MyCommandItem
        With tempVar
            .Index = 0
            .DisplayName = "Name"
            .TextboxOnlySwitch = "name="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .AutoQuote = True
            .IsRequired = True
            .ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
            .ComboBoxItems.Count = 1
            ' Same IncrementComboIndex order as the two functions above, writing into a
            ' single-slot array.
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All Policies"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = " all"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        callerData.Item(0) = tempVar

        Dim tempVar2 As New MyCommandItem
        With tempVar2
            .Index = 1
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With
        callerData.Item(1) = tempVar2

        InitializeNetshIPSecurityStaticDeletePolicyData = callerData
    End Function

End Module

Module IPSecurity_Static_Delete_Rule
    ''' <summary>
    ''' Five slots: three ways to pick the rule (name, id, all), the policy that holds it, and help.
    ''' All four value items are marked IsRequired.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticDeleteRuleData() As MyCommandItemCollection
        Dim callerData As MyCommandItemCollection
        callerData.Count = 5
        ReDim callerData.Item(callerData.Count - 1)
        callerData.ExtractDataOfSelectedItemOnly = False
        callerData.IsEndOfBranch = True
        callerData.CurrentlySelectedItemIndex = -1
' Netsh IPSecurity Static Delete Rule 
        callerData.ParentName = "Netsh IPSecurity Static Delete Rule"
        Dim tempVar As New MyCommandItem
        With tempVar
            .Index = 0
            .DisplayName = "Rule Name"
            .Switch = "name="
            ' Each selector's DependencyPolicies lists the switches of the other two, each
            ' followed by the same ^14~0 suffix. Name lists id= and all, id lists name= and all,
            ' and all lists name= and id=. Renaming one selector's switch means updating the other
            ' two strings.
            .DependencyPolicies = "id=^14~0,all^14~0"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            ' ExclusiveToAll is set on the three selectors only; Policy below sets
            ' ExemptFromExclusiveToAll instead.
            .ExclusiveToAll = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        callerData.Item(0) = tempVar

        Dim tempVar2 As New MyCommandItem
        With tempVar2
            .Index = 1
            .DisplayName = "Rule ID"
            .Switch = "id="
            .DependencyPolicies = "name=^14~0,all^14~0"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ExclusiveToAll = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        callerData.Item(1) = tempVar2

        Dim tempVar3 As New MyCommandItem
        With tempVar3
            .Index = 2
            .DisplayName = "All Rules"
            .Switch = "all"
            .DependencyPolicies = "name=^14~0,id=^14~0"
            ' All Rules is a CheckBox carrying the bare switch "all" with no "=", which matches
            ' the bare "all" used in the other two selectors' DependencyPolicies strings.
            .InputControlType = InputControlTypeEnum.CheckBox
            .AutoQuote = True
            .IsRequired = True
            .ExclusiveToAll = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        callerData.Item(2) = tempVar3

        Dim tempVar4 As New MyCommandItem
        With tempVar4
            .Index = 3
            .DisplayName = "Policy"
            .Switch = "policy="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            ' Policy sits at position 10, after the three selectors at 7, 8 and 9. It is the only
            ' value item here without ExclusiveToAll.
            .ExemptFromExclusiveToAll = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        callerData.Item(3) = tempVar4

        Dim tempVar5 As New MyCommandItem
        With tempVar5
            .Index = 4
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 11
        End With
        callerData.Item(4) = tempVar5

        InitializeNetshIPSecurityStaticDeleteRuleData = callerData
    End Function
End Module
' Syntax Position at 7
Module IPSecurity_Static_ExportPolicy
    ''' <summary>
    ''' Two slots: a required file path at position 7 and help at 8.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticExportPolicyData() As MyCommandItemCollection
        Dim callerData As MyCommandItemCollection
        callerData.Count = 2
        ReDim callerData.Item(callerData.Count - 1)
        callerData.ExtractDataOfSelectedItemOnly = False
        callerData.IsEndOfBranch = True
        callerData.CurrentlySelectedItemIndex = -1
' Netsh IPSecurity Static ExportPolicy 
        callerData.ParentName = "Netsh IPSecurity Static ExportPolicy"
        Dim tempVar As New MyCommandItem
        With tempVar
            .Index = 0
            .DisplayName = "File"
            .Switch = "file="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            ' FileSave here and FileOpen in the import function are the only difference between
            ' the two file items. The help items also differ, using "?" here and "/?" in import.
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        callerData.Item(0) = tempVar

        Dim tempVar2 As New MyCommandItem
        With tempVar2
            .Index = 1
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With
        callerData.Item(1) = tempVar2

        InitializeNetshIPSecurityStaticExportPolicyData = callerData
    End Function
End Module
' Syntax Position at 7
Module IPSecurity_Static_ImportPolicy
    Public Function InitializeNetshIPSecurityStaticImportPolicyData() As MyCommandItemCollection
        Dim callerData As MyCommandItemCollection
        callerData.Count = 2
        ReDim callerData.Item(callerData.Count - 1)
        callerData.ExtractDataOfSelectedItemOnly = False
        callerData.IsEndOfBranch = True
        callerData.CurrentlySelectedItemIndex = -1
' Netsh IPSecurity Static ImportPolicy 
        callerData.ParentName = "Netsh IPSecurity Static ImportPolicy"
        Dim tempVar As New MyCommandItem
        With tempVar
            .Index = 0
            .DisplayName = "File"
            .Switch = "file="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            ' The file item matches the export one except for this dialog type.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        callerData.Item(0) = tempVar

        Dim tempVar2 As New MyCommandItem
        With tempVar2
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With
        callerData.Item(1) = tempVar2

        InitializeNetshIPSecurityStaticImportPolicyData = callerData
    End Function
End Module
Module IPSecurity_Static_RestorePolicyExamples
    ''' <summary>
    ''' Two slots: a required release choice at position 7 and help at 8.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticRestorePolicyExamplesData() As MyCommandItemCollection
        Dim callerData As MyCommandItemCollection
        callerData.Count = 2
        ReDim callerData.Item(callerData.Count - 1)
        callerData.ExtractDataOfSelectedItemOnly = False
        callerData.IsEndOfBranch = True
        callerData.CurrentlySelectedItemIndex = -1
' Netsh IPSecurity Static RestorePolicyExamples 
        callerData.ParentName = "Netsh IPSecurity Static RestorePolicyExamples"
        Dim tempVar As New MyCommandItem
        With tempVar
            .Index = 0
            .DisplayName = "Release"
            .Switch = "release="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .IsRequired = True
            ' The array bound of 1 gives two slots, 0 and 1, matching Count 2. Adding a release
            ' means raising both the bound and Count.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "Windows 2000"
            .ComboBoxItems.Item(0).Switch = "win2K"
            .ComboBoxItems.Item(1).DisplayName = "Windows 2003"
            .ComboBoxItems.Item(1).Switch = "Win2003"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        callerData.Item(0) = tempVar

        Dim tempVar2 As New MyCommandItem
        With tempVar2
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With
        callerData.Item(1) = tempVar2

        InitializeNetshIPSecurityStaticRestorePolicyExamplesData = callerData
    End Function
End Module
#End Region 'General Netsh IPSecurity Static ----> Netsh IPSecurity Static Set Specific Definitions
#End Region 'General Netsh IPSecurity Static ---> Netsh IPSecurity Static Set Definitions
#End Region 'General Netsh IPSecurity Static Commands
