' Builds the argument list behind each IFM create choice: one required folder text box, with a
' folder browse dialog and auto-quoting, placed one syntax position after the current shared
' counter.
Option Strict On
Option Explicit On

Imports System

Module Initialize_NTDSUtility_IFMFull_Data
  Function InitializeNTDSUtilityIFMCreateFullData() As MyCommandItemCollection
    InitializeNTDSUtilityIFMCreateFullData = New MyCommandItemCollection
    With InitializeNTDSUtilityIFMCreateFullData
      .ExtractDataOfSelectedItemOnly = False
      .IsEndOfBranch = True
      .CurrentlySelectedItemIndex = -1
      Dim temp_item As New MyCommandItem
      Dim index_ As Integer = -1
      ' Reads the shared counter without changing it, so the parent menu's count is untouched; if
      ' the parent holds 4, Folder gets position 5.
      Dim local_syntaxPositioN_ As Integer = globalNextSyntaxPosition_
      temp_item = InitializeMyCommandItem()
      index_ += 1
      local_syntaxPositioN_ += 1
      With temp_item
        .Index = index_
        .DisplayName = "Folder"
        .InputControlType = InputControlTypeEnum.TextBox
        .BrowseDialogType = BrowseDialogTypeStruct.Folder
        .IsRequired = True
        .AutoQuote = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = local_syntaxPositioN_
      End With
      ReDim Preserve .Item(index_)
      .Item(index_) = temp_item
      .Count = index_ + 1
    End With
  End Function
End Module
