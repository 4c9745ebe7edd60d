' Builds the parameter level for Set Negotiation. It holds one required mode= item with a
' text-and-combo control offering Allow (switch allow) and Deny (switch deny), plus a Help item.
' The collection is an end of branch, with mode= at syntax position 7 and Help at 8, one past the
' Set level's 6.
Option Explicit On
Friend Module RemoteAccess_IP_Set_Negotiation
#Region "Uninitialized Global Variables"

#End Region

    Friend Function InitializeNetshRemoteAccessIPSetNegotiationData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPSetNegotiationData
            'mode=allow|deny
            'Help or -?
            'REQUIRED: sets size of array-objects.
            .Count = 2
            .Item = New MyCommandItem(0 To 1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Set Negotiation"

            .Item(0).Index = 0
            .Item(0).DisplayName = "Mode"
            .Item(0).Switch = "mode="
            .Item(0).InputControlType = InputControlTypeEnum.TextAndComboBox  ' ## RA_IP_Set_Negotiation ##
            .Item(0).AutoQuote = True
            ' The combo list gets its own two-slot array, and its Count of 2 must match the (0 To
            ' 1) bound. Each entry pairs a shown name with a switch string.
            .Item(0).ComboBoxItems.Count = 2
            .Item(0).ComboBoxItems.Item = New MyComboBoxItemStruct(0 To 1) {}
            .Item(0).ComboBoxItems.Item(0).DisplayName = "Allow"
            .Item(0).ComboBoxItems.Item(0).Switch = "allow"
            .Item(0).ComboBoxItems.Item(1).DisplayName = "Deny"
            .Item(0).ComboBoxItems.Item(1).Switch = "deny"
            .Item(0).IsRequired = True
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 7  ' ## RA_IP_Set_Negotiation ##

            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "/?"
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 8  ' ## RA_IP_Set_Negotiation ##
        End With
    End Function


#Region "Uninitialized"

#End Region
End Module
