' Builds the three-field form for setting a directory partition's change-notification delays. It
' asks for the partition DN, the delay before the first DC is notified, and the delay for
' subsequent DCs, all required.
Option Strict On
Option Explicit On 
Imports Microsoft.Win32 '.Registry, RegistryKey
Imports System.Security.Permissions
Module NTDSUtility_DomainMgmt_SetNCReplNotDelay
Friend Function InitializeNTDSUtilityDomainMgmtSetNCReplNotDelayData() As alnerel.MyCommandItemCollection

    Dim Item As alnerel.MyCommandItemCollection

    With Item

        .Count = 3
        ' ReDim .Item(2) gives indices 0 to 2, which is three slots, matching Count = 3.
        ReDim .Item(2)
        .ExtractDataOfSelectedItemOnly = False

        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        Dim NewArgument As alnerel.MyCommandItem

        With NewArgument

            .Index = 0
            .DisplayName = "Directory Partition DN"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3

        End With

        .Item(0) = NewArgument

        With NewArgument

            .Index = 1
            .DisplayName = "First DC Notification Of Changes Delay (seconds)"
            ' The delay goes into a text box just like the DN; the unit, seconds, appears only in
            ' the label.
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4

        End With

        .Item(1) = NewArgument

        With NewArgument

            .Index = 2
            .DisplayName = "Subsequent DCs Notification Of Changes Delay (seconds)"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition is Index plus 3 (0 to 3, 1 to 4, 2 to 5), which keeps the fields in
            ' the order DN, first delay, subsequent delay.
            .SyntaxPosition = 5

        End With

        .Item(2) = NewArgument

    End With

    InitializeNTDSUtilityDomainMgmtSetNCReplNotDelayData = Item

End Function
End Module
