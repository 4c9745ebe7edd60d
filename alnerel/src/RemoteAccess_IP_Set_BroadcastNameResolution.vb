' Builds the parameter level for Set BroadcastNameResolution: one required, auto-quoted mode= item
' with a text-and-combo control, plus a Help item. The collection is an end of branch at syntax
' positions 7 and 8.
Option Explicit On
Friend Module RemoteAccess_IP_Set_BroadcastNameResolution
#Region "Uninitialized Global Variables"

#End Region

    Friend Function InitializeNetshRemoteAccessIPSetBroadcastNameResolutionData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPSetBroadcastNameResolutionData
            'mode=enabled|disabled
            'Help or -?
            'REQUIRED: sets size of array-objects.
            .Count = 2
            .Item = New MyCommandItem(0 To 1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Set BroadcastNameResolution"

            .Item(0).Index = 0
            .Item(0).DisplayName = "Mode"
            .Item(0).Switch = "mode="
            .Item(0).InputControlType = InputControlTypeEnum.TextAndComboBox  ' ## RA_IP_Set_BroadcastNameResolution ##
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            ' Unlike the sibling Set modules, which build their two-entry lists inline, this item
            ' takes its options from the predefined enabledDisabledCombo_. Its choices are
            ' therefore defined outside this module.
            .Item(0).ComboBoxItems = enabledDisabledCombo_
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 7  ' ## RA_IP_Set_BroadcastNameResolution ##

            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "/?"
            ' Help uses the /? switch, as the other fixed-array parameter levels do.
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 8  ' ## RA_IP_Set_BroadcastNameResolution ##
        End With
    End Function


#Region "Uninitialized"

#End Region
End Module
