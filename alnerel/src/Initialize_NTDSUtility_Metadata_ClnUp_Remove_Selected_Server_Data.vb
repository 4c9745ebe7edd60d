' Builds the argument list for removing a selected server: two auto-quoted text boxes, the target
' server and the server to connect to, at consecutive syntax positions just past the shared
' counter.
Option Strict On
Option Explicit On

Imports System

Module Initialize_NTDSUtility_Metadata_ClnUp_Remove_Selected_Server_Data
  Function InitializeNTDSUtilityMetadataClnUpRemoveSelectedServerData() As MyCommandItemCollection
    InitializeNTDSUtilityMetadataClnUpRemoveSelectedServerData = New MyCommandItemCollection
    With InitializeNTDSUtilityMetadataClnUpRemoveSelectedServerData
      .ExtractDataOfSelectedItemOnly = False
      .IsEndOfBranch = True
      .CurrentlySelectedItemIndex = -1
      Dim temp_item As New MyCommandItem
      Dim index_ As Integer = -1
      Dim local_syntaxPositioN_ As Integer = globalNextSyntaxPosition_
      temp_item = InitializeMyCommandItem()
      index_ += 1
      local_syntaxPositioN_ += 1
      With temp_item
        .Index = index_
        .DisplayName = "Target server"
        .InputControlType = InputControlTypeEnum.TextBox
        ' IsRequired is never set in this list, so both entries keep whatever
        ' InitializeMyCommandItem gives them.
        .AutoQuote = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = local_syntaxPositioN_
      End With
      ReDim Preserve .Item(index_)
      .Item(index_) = temp_item
      temp_item = InitializeMyCommandItem()
      index_ += 1
      local_syntaxPositioN_ += 1
      With temp_item
        .Index = index_
        .DisplayName = "Connect to server"
        ' This is the only entry in the list that carries a Switch value.
        .Switch = "on"
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = local_syntaxPositioN_
      End With
      ReDim Preserve .Item(index_)
      .Item(index_) = temp_item
      ' With the counter at 4, the entries take 5 and 6 and Count ends at 2.
      .Count = index_ + 1
    End With
  End Function
End Module
