' Builds the two-field form for creating an application directory partition: a cross-reference RDN
' and then the DN of the cross-reference container, both required text boxes.
Option Strict On
Option Explicit On 
Imports Microsoft.Win32 '.Registry, RegistryKey
Imports System.Security.Permissions
Module NTDSUtility_DomainMgmt_CreateNC
Friend Function InitializeNTDSUtilityDomainMgmtCreateNCData() As alnerel.MyCommandItemCollection

    Dim Item As alnerel.MyCommandItemCollection

    With Item

        .Count = 2
        ' ReDim .Item(1) gives slots 0 and 1, which agrees with Count = 2.
        ReDim .Item(1)
        .ExtractDataOfSelectedItemOnly = False

        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        Dim NewArgument As alnerel.MyCommandItem

        With NewArgument

            .Index = 0
            .DisplayName = "Cross Reference RDN"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3

        End With

        .Item(0) = NewArgument

        ' NewArgument is refilled for the second field. All six properties set for the first field
        ' are set again here, because any property left out would keep the first field's value.
        With NewArgument

            .Index = 1
            .DisplayName = "Cross Reference Container DN"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            ' SyntaxPosition rises from 3 to 4 as Index rises from 0 to 1, so the container DN
            ' follows the RDN.
            .SyntaxPosition = 4

        End With

        .Item(1) = NewArgument

    End With

    InitializeNTDSUtilityDomainMgmtCreateNCData = Item

End Function
End Module
