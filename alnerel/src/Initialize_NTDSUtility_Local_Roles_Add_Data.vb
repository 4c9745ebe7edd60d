' Builds the argument list used when adding an account to a local role or removing one from it:
' two required, auto-quoted text boxes, Account then Role, at consecutive syntax positions just
' past the shared counter.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel

Module Initialize_NTDSUtility_Local_Roles_Add_Data
  Function InitializeNTDSUtilityLocalRolesAddData() As MyCommandItemCollection
    InitializeNTDSUtilityLocalRolesAddData = New MyCommandItemCollection
    With InitializeNTDSUtilityLocalRolesAddData
      .ExtractDataOfSelectedItemOnly = False
      .IsEndOfBranch = True
      .CurrentlySelectedItemIndex = -1
      Dim temp_item As New MyCommandItem
      Dim index_ As Integer = -1
      Dim local_syntaxPositioN_ As Integer = globalNextSyntaxPosition_
      ' InitializeMyCommandItem replaces the item created on the declaration line, so each entry
      ' starts from its defaults.
      temp_item = InitializeMyCommandItem()
      index_ += 1
      local_syntaxPositioN_ += 1
      With temp_item
        .Index = index_
        .DisplayName = "Account"
        .InputControlType = InputControlTypeEnum.TextBox
        .IsRequired = True
        .AutoQuote = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = local_syntaxPositioN_
      End With
      ReDim Preserve .Item(index_)
      .Item(index_) = temp_item
      temp_item = InitializeMyCommandItem()
      index_ += 1
      ' Role follows Account; with the counter at 4, Account is 5 and Role is 6.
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
      ' Count is 2, one past the last index.
      .Count = index_ + 1
    End With
  End Function
End Module
