' Configures slot 8 of MyCommandItem.SharedItems once as the /ldap check box with SyntaxPosition
' 23, and returns that slot on every call.
Option Strict Off
Option Explicit On

Imports System
Imports Microsoft.VisualBasic


Module _RepAdmin_LDAP_Shared_Switch


Function InitializeRepAdminLDAPSharedSwitchData() As MyCommandItem
    ' The flag starts True and is cleared after the first pass, so the fields are written only on
    ' the first call.
    Static bIsInitialized As Boolean = True

    If bIsInitialized Then
        With MyCommandItem.SharedItems.Item(3 * 2 + 2)
            .Index = 3
            .DisplayName = "LDAP"
            .Switch = "/ldap"
            .SharedValuesGroupIndex = 8
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 23
        End With
        bIsInitialized = False
    End If
    InitializeRepAdminLDAPSharedSwitchData = MyCommandItem.SharedItems.Item(3 * 2 + 2)
End Function
End Module
