' Builds the argument list for showing a local role's members: a single required, auto-quoted Role
' text box one syntax position past the shared counter, which is read but not changed.
Option Strict On
Option Explicit On

Imports System

Module Initialize_NTDSUtility_Local_Roles_Show_Role_Data
  Function InitializeNTDSUtilityLocalRolesShowRoleData() As MyCommandItemCollection
    InitializeNTDSUtilityLocalRolesShowRoleData = New MyCommandItemCollection
    With InitializeNTDSUtilityLocalRolesShowRoleData
      .ExtractDataOfSelectedItemOnly = False
      .IsEndOfBranch = True
      .CurrentlySelectedItemIndex = -1
      Dim temp_item As New MyCommandItem
      Dim index_ As Integer = -1
      ' The counter is copied locally so the parent menu's shared value keeps its value.
      Dim local_syntaxPositioN_ As Integer = globalNextSyntaxPosition_
      temp_item = InitializeMyCommandItem()
      index_ += 1
      local_syntaxPositioN_ += 1
      With temp_item
        .Index = index_
        .DisplayName = "Role"
        .InputControlType = InputControlTypeEnum.TextBox
        .IsRequired = True
        .AutoQuote = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = local_syntaxPositioN_
      End With
      ReDim Preserve .Item(index_)
      .Item(index_) = temp_item
      temp_item = InitializeMyCommandItem()
      ' Count is 1; only the Role entry sits in the array.
      .Count = index_ + 1
    End With
  End Function
End Module
