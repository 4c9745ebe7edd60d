' Builds the argument list for creating an application directory partition: four auto-quoted text
' boxes for the partition DN, DC DNS name, object class and LDAP port. They take consecutive
' syntax positions just past the shared counter, which is read but left unchanged. Only the
' partition DN is marked required.
Option Strict On
Option Explicit On

Imports System

Module Initialize_NTDSUtility_Partition_Management_Create_NC_Data
  Function InitializeNTDSUtilityPartitionManagementCreateNCData() As MyCommandItemCollection
    InitializeNTDSUtilityPartitionManagementCreateNCData = New MyCommandItemCollection
    With InitializeNTDSUtilityPartitionManagementCreateNCData
      .ExtractDataOfSelectedItemOnly = False
      .IsEndOfBranch = True
      .CurrentlySelectedItemIndex = -1
      Dim temp_item As New MyCommandItem
      Dim index_ As Integer = -1
      ' This is a local copy of the counter; each entry adds one before use, so with the counter
      ' at 4 the four entries get 5, 6, 7 and 8.
      Dim local_syntaxPositioN_ As Integer = globalNextSyntaxPosition_
      temp_item = InitializeMyCommandItem()
      index_ += 1
      local_syntaxPositioN_ += 1
      With temp_item
        .Index = index_
        .DisplayName = "Application directory partition DN"
        .InputControlType = InputControlTypeEnum.TextBox
        .IsRequired = True
        .AutoQuote = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = local_syntaxPositioN_
      End With
      ' ReDim Preserve widens the array one slot per entry while keeping the entries already
      ' stored.
      ReDim Preserve .Item(index_)
      .Item(index_) = temp_item
      temp_item = InitializeMyCommandItem()
      index_ += 1
      local_syntaxPositioN_ += 1
      With temp_item
        .Index = index_
        .DisplayName = "DC DNS name"
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = local_syntaxPositioN_
      End With
      ReDim Preserve .Item(index_)
      .Item(index_) = temp_item
      ' Each later entry repeats the same pattern: reset temp_item, bump the index and position,
      ' fill the item, then store it.
      temp_item = InitializeMyCommandItem()
      index_ += 1
      local_syntaxPositioN_ += 1
      With temp_item
        .Index = index_
        .DisplayName = "Object class"
        .InputControlType = InputControlTypeEnum.TextBox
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
        .DisplayName = "Machine LDAP port"
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = local_syntaxPositioN_
      End With
      ReDim Preserve .Item(index_)
      .Item(index_) = temp_item
      ' Count ends at 4, one past the last index.
      .Count = index_ + 1
    End With
  End Function
End Module
