' Builds the option lists for two Netsh IPSecurity Static Set levels. Batch has a mode combo and
' help; default rule has a policy name, six optional settings and help. The batch function grows
' its array one slot at a time with ReDim Preserve, deriving Index, SyntaxPosition and Count from
' two running counters. The default rule function instead sizes its array once from a fixed Count
' and writes literal indices. Both read the shared global colour values, and they use the shared
' enableDisableCombo_ and yesNoCombO_ lists.
Imports Microsoft.Win32
Imports System.Net.IPAddress

#Region "General Netsh IPSecurity Static Set Commands"
#Region "Netsh IPSecurity Static Set Batch Definitions"
Module IPSecurity_Static_Set_Batch
    Public Function InitializeNetshIPSecurityStaticSetBatchData() As MyCommandItemCollection
        ' Unlike the other initializers, this collection is created with New and then filled field
        ' by field, and its ParentName is not set.
        Dim callerData As New MyCommandItemCollection
        With callerData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        ' i counts slots and Index, and j counts SyntaxPosition. Starting at -1 and 6 means the
        ' first increment gives Index 0 at position 7, the same first position used by the
        ' fixed-size collections.
        Dim i As Integer = -1
        Dim j As Integer = 6
        Dim tempVar As New MyCommandItem
        ' The New instance from the line above is replaced by the result of
        ' InitializeMyCommandItem. Only the mode item starts from that helper; the help item below
        ' starts from a plain New.
        tempVar = InitializeMyCommandItem()
        i += 1
        j += 1
        With tempVar
            .Index = i
            .DisplayName = "Mode"
            .Switch = "mode="
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            .ComboBoxItems = enableDisableCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = j
        End With
        ' ReDim Preserve grows the array to i + 1 slots while keeping the entries already stored.
        ' Without Preserve, the mode item would be lost when the help slot is added. Trace: after
        ' mode, i = 0 gives one slot; after help, i = 1 gives two.
        ReDim Preserve callerData.Item(i)
        callerData.Item(i) = tempVar
        Dim tempVar2 As New MyCommandItem
        i += 1
        j += 1
        With tempVar2
            .Index = i
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = j
        End With
        ReDim Preserve callerData.Item(i)
        callerData.Item(i) = tempVar2
        ' Count is derived last from the final counter, so i = 1 gives 2. It matches the array
        ' length however many items are inserted above, as long as each one increments i.
        callerData.Count = i + 1
        InitializeNetshIPSecurityStaticSetBatchData = callerData
    End Function
End Module
#End Region 'IPSecurity_Static_Set_Batch
#Region "Netsh IPSecurity Static Set DefaultRule Definitions"

Module IPSecurity_Static_Set_DefaultRule
    Public Function InitializeNetshIPSecurityStaticSetDefaultRuleData() As MyCommandItemCollection
        Dim callerData As MyCommandItemCollection
        ' Eight fixed slots, Index 0 to 7, with SyntaxPosition running 7 to 14 in the same order,
        ' so each position equals its Index plus 7.
        callerData.Count = 8
        ReDim callerData.Item(callerData.Count - 1)
        callerData.ExtractDataOfSelectedItemOnly = False
        callerData.IsEndOfBranch = True
        callerData.CurrentlySelectedItemIndex = -1
' Netsh IPSecurity Static Set DefaultRule 
        callerData.ParentName = "Netsh IPSecurity Static Set DefaultRule"
        Dim tempVar As New MyCommandItem
        With tempVar
            .Index = 0
            .DisplayName = "Policy"
            .Switch = "policy="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Policy is the only item marked IsRequired in this collection; every setting after it
            ' may be left empty.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        callerData.Item(0) = tempVar

        Dim tempVar2 As New MyCommandItem
        With tempVar2
            .Index = 1
            .DisplayName = "QM Perfect Forward Secrecy"
            .Switch = "qmpfs="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' QM Perfect Forward Secrecy sets AutoQuote on the shared yes/no list, whereas
            ' Activate and Kerberos use the same list without AutoQuote.
            .AutoQuote = True
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        callerData.Item(1) = tempVar2

        Dim tempVar3 As New MyCommandItem
        With tempVar3
            .Index = 2
            .DisplayName = "Activate"
            .Switch = "activate="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        callerData.Item(2) = tempVar3

        Dim tempVar4 As New MyCommandItem
        With tempVar4
            .Index = 3
            .DisplayName = "QM Security Methods"
            .Switch = "qmsecmethods="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        callerData.Item(3) = tempVar4

        Dim tempVar5 As New MyCommandItem
        With tempVar5
            .Index = 4
            .DisplayName = "Provide Kerberos Authentication"
            .Switch = "kerberos="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        callerData.Item(4) = tempVar5

        Dim tempVar6 As New MyCommandItem
        With tempVar6
            .Index = 5
            .DisplayName = "Provide Authentication Using Preshared Key"
            ' The preshared key and root certificate items are plain text boxes with AutoQuote,
            ' like the quick mode security methods item.
            .Switch = "psk="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        callerData.Item(5) = tempVar6

        Dim tempVar7 As New MyCommandItem
        With tempVar7
            .Index = 6
            .DisplayName = "Provide Authentication Using Root Certificate"
            .Switch = "rootca="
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
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help takes the position after the last setting, 14, and its slot, 7, is the last one
            ' the Count of 8 allows.
            .SyntaxPosition = 14
        End With
        callerData.Item(7) = tempVar8

        InitializeNetshIPSecurityStaticSetDefaultRuleData = callerData
    End Function

End Module
#End Region 'IPSecurity_Static_Set_DefaultRule
#End Region 'General Netsh IPSecurity Static Set Commands
