' Builds the IFM menu: a launch entry, six create variants, then Help and Quit, where picking a
' variant leads to its own folder argument list. The shared syntax-position counter is raised once
' on entry, so every entry here sits one position deeper than the caller and the child lists built
' during that window land one deeper still. It is lowered again before returning, so callers see
' it unchanged. The menu is flagged to take data only from the selected entry.
Option Strict On
Option Explicit On

Imports System

Module Initialize_NTDSUtility_IFM_Data
  Function InitializeNTDSUtilityIFMData() As MyCommandItemCollection
    InitializeNTDSUtilityIFMData = New MyCommandItemCollection
    With InitializeNTDSUtilityIFMData
      .ExtractDataOfSelectedItemOnly = True
      .CurrentlySelectedItemIndex = -1
      Dim index_ As Integer = -1
      ' This must happen before any child builder runs; with the counter at 3 on entry, these
      ' entries get 4 and each Folder item gets 5.
      globalNextSyntaxPosition_ += 1

      index_ += 1
      ' ReDim Preserve grows the array by one and keeps earlier entries; index_ starting at -1
      ' makes the first call create a single slot.
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = ">Launch->"
        .Switch = "Ifm"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .ExecuteOnDBLClick = True ' so, the dblclick on a ">Launch-" item executes it (jumps to the associated subcommands)
      End With
      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "Full"
        .Description = "Create IFM media for a full AD DC or an AD/LDS instance into a folder"
        .Switch = "Create full"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        ' Each variant calls the builder again, so each owns a separate collection rather than
        ' sharing one.
        .SubCommandsCollection = Initialize_NTDSUtility_IFMFull_Data.InitializeNTDSUtilityIFMCreateFullData()
      End With
      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "Full no defrag"
        .Description = "Create IFM media without defragmenting for a full AD DC or an AD/LDS instance into a folder"
        .Switch = "Create full nodefrag"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .SubCommandsCollection = Initialize_NTDSUtility_IFMFull_Data.InitializeNTDSUtilityIFMCreateFullData()
      End With
      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "RODC"
        .Description = "Create IFM media for a Read-only DC into a folder"
        .Switch = "Create rodc"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .SubCommandsCollection = Initialize_NTDSUtility_IFMFull_Data.InitializeNTDSUtilityIFMCreateFullData()
      End With
      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "Sysvol full"
        .Description = "Create IFM media with SYSVOL for a full AD DC into a folder"
        .Switch = "Create sysvol full"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .SubCommandsCollection = Initialize_NTDSUtility_IFMFull_Data.InitializeNTDSUtilityIFMCreateFullData()
      End With
      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "Sysvol no defrag"
        .Description = "Create IFM media with SYSVOL and without defragmenting for a full AD DC into a folder"
        .Switch = "Create sysvol full nodefrag"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .SubCommandsCollection = Initialize_NTDSUtility_IFMFull_Data.InitializeNTDSUtilityIFMCreateFullData()
      End With
      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "Sysvol RODC"
        .Description = "Create IFM media with SYSVOL for a Read-only DC into a folder"
        .Switch = "Create sysvol rodc"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .SubCommandsCollection = Initialize_NTDSUtility_IFMFull_Data.InitializeNTDSUtilityIFMCreateFullData()
      End With

      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "Help"
        .Switch = "Help"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .ExecuteOnDBLClick = True
        ' Help and Quit are marked as leaves and run on double-click, with no sub-collection.
        .IsLeaf = True
      End With

      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "<-Quit<"
        .Switch = "Quit"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .ExecuteOnDBLClick = True
        .IsLeaf = True

      End With
      ' Count is derived from the last index: Quit sits at index 8, giving 9 entries.
      .Count = index_ + 1
      ' Restores the counter for the caller; an exception before this point would leave it raised.
      globalNextSyntaxPosition_ -= 1
    End With
  End Function
End Module
