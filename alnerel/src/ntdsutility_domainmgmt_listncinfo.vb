' Describes the input for showing information on an application directory partition: one required
' text box for the partition DN.
Option Strict On
Option Explicit On 
Imports Microsoft.Win32 '.Registry, RegistryKey
Imports System.Security.Permissions
Module NTDSUtility_DomainMgmt_ListNCInfo
Friend Function InitializeNTDSUtilityDomainMgmtListNCInfoData() As alnerel.MyCommandItemCollection

    Dim Item As alnerel.MyCommandItemCollection

    With Item

        .Count = 1
        ReDim .Item(0)
        ' This is False here, as on every argument form; only the menu collections set it True.
        .ExtractDataOfSelectedItemOnly = False

        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        Dim NewArgument As alnerel.MyCommandItem

        With NewArgument

            .Index = 0
            .DisplayName = "Application directory partition DN"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3

        End With

        .Item(0) = NewArgument

    End With

    InitializeNTDSUtilityDomainMgmtListNCInfoData = Item

End Function
End Module
