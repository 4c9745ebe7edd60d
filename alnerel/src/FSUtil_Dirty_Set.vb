' Builds the leaf list for dirty set. Its layout matches dirty query: a required volume path at
' position 4 and Help at 5.
Option Strict On
Option Explicit On

Imports Microsoft.Win32

Module FSUtil_Dirty_Set
    Public Function InitializeFSUtilDirtySetData() As MyCommandItemCollection

      Dim tcVAR As New MyCommandItemCollection


      tcVAR.Count = 2
      ReDim tcVAR.Item(1)
      tcVAR.ExtractDataOfSelectedItemOnly = False
      tcVAR.IsEndOfBranch = True

      tcVAR.CurrentlySelectedItemIndex = -1

      ' AutoQuote is set on the volume path, and it opens a folder browse dialog. No switch is
      ' set.
      With tcVAR.Item(0)
         .Index = 0
         .DisplayName = "Volume"
         .BrowseDialogType = BrowseDialogTypeStruct.Folder
         .InputControlType = InputControlTypeEnum.TextBox
         .AutoQuote = True
         .IsRequired = True
         .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
         .SyntaxPosition = 4
      End With

      With tcVAR.Item(1)
         .Index = 1
         .DisplayName = "Help"
         .Switch = ""
         .ExecuteOnDBLClick = True

         .PermanentBgColor = globalHelpItemBackgroundColoR_
         .IsHelpItem = True
         .SyntaxPosition = 5
      End With
      Return tcVAR
   End Function
End Module
