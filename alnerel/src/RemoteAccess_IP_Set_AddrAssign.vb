' Builds the parameter level for Set AddrAssign. It holds one required method= item with a
' text-and-combo control offering Auto (switch auto) and Pool (switch pool), plus a Help item. The
' collection is an end of branch, with method= at syntax position 7 and Help at 8, one past the
' Set level's 6.
Option Explicit On
Friend Module RemoteAccess_IP_Set_AddrAssign
#Region "Uninitialized Global Variables"

#End Region

    Friend Function InitializeNetshRemoteAccessIPSetAddrAssignData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPSetAddrAssignData
            'method= *
            'Help or -?
            'REQUIRED: sets size of array-objects.
            .Count = 2
            .Item = New MyCommandItem(0 To 1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Set AddrAssign"

            .Item(0).Index = 0
            .Item(0).DisplayName = "Method"
            .Item(0).Switch = "method="
            .Item(0).InputControlType = InputControlTypeEnum.TextAndComboBox  ' ## RA_IP_Set_AddrAssign ##
            .Item(0).AutoQuote = True
            ' The combo list gets its own two-slot array, and its Count of 2 must match the (0 To
            ' 1) bound. Each entry pairs a shown name with a switch string.
            .Item(0).ComboBoxItems.Count = 2
            .Item(0).ComboBoxItems.Item = New MyComboBoxItemStruct(0 To 1) {}
            .Item(0).ComboBoxItems.Item(0).DisplayName = "Auto"
            .Item(0).ComboBoxItems.Item(0).Switch = "auto"
            .Item(0).ComboBoxItems.Item(1).DisplayName = "Pool"
            .Item(0).ComboBoxItems.Item(1).Switch = "pool"
            .Item(0).IsRequired = True
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 7  ' ## RA_IP_Set_AddrAssign ##

            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "/?"
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 8  ' ## RA_IP_Set_AddrAssign ##
        End With
    End Function


#Region "Uninitialized"

#End Region
End Module
