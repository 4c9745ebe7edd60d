' Builds the two-field form for setting an application directory partition's reference domain. It
' asks for the partition DN first and then the domain DN, both as required text boxes.
Option Strict On
Option Explicit On 
Imports Microsoft.Win32 '.Registry, RegistryKey
Imports System.Security.Permissions
Module NTDSUtility_DomainMgmt_SetNCRefDomain
Friend Function InitializeNTDSUtilityDomainMgmtSetNCRefDomainData() As alnerel.MyCommandItemCollection

    Dim Item As alnerel.MyCommandItemCollection

    With Item

        .Count = 2
        ' Upper bound 1 gives two slots, which agrees with Count = 2.
        ReDim .Item(1)
        .ExtractDataOfSelectedItemOnly = False

        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        Dim NewArgument As alnerel.MyCommandItem

        With NewArgument

            .Index = 0
            .DisplayName = "Application Directory Partition DN"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3

        End With

        .Item(0) = NewArgument

        ' Every field is set again for the second argument, because a property left unset here
        ' would keep the first argument's value.
        With NewArgument

            .Index = 1
            .DisplayName = "Domain DN"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4

        End With

        .Item(1) = NewArgument

    End With

    InitializeNTDSUtilityDomainMgmtSetNCRefDomainData = Item

End Function
End Module
