' Builds the one-field form for choosing a domain: a required text box labelled Name/Index, at
' SyntaxPosition 3.
Option Strict On
Option Explicit On 
Imports Microsoft.Win32 '.Registry, RegistryKey
Imports System.Security.Permissions
Module NTDSUtility_DomainMgmt_SelOpTarget_Select_Domain
Friend Function InitializeNTDSUtilityDomainMgmtSelOpTargetSelectDomainData() As alnerel.MyCommandItemCollection

    Dim Item As alnerel.MyCommandItemCollection

    With Item

        .Count = 1
        ReDim .Item(0)
        .ExtractDataOfSelectedItemOnly = False

        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        Dim NewArgument As alnerel.MyCommandItem

        With NewArgument

            .Index = 0
            .DisplayName = "Name/Index"
            ' The form applies no check to the typed text. The same label and settings appear on
            ' the naming-context, server and site forms.
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3

        End With

        .Item(0) = NewArgument

    End With

    InitializeNTDSUtilityDomainMgmtSelOpTargetSelectDomainData = Item

End Function
End Module
