' Builds the dirty command branch with query and set items, and builds both child lists right
' away.
Option Strict On
Option Explicit On

Imports Microsoft.Win32

Module FSUtil_Dirty
   Public Function InitializeFSUtilDirtyData() As MyCommandItemCollection

      Dim tcVAR As New MyCommandItemCollection


      ReDim tcVAR.Item(1)
      tcVAR.Count = 2
      tcVAR.ExtractDataOfSelectedItemOnly = True
      tcVAR.CurrentlySelectedItemIndex = -1

      tcVAR.Item(0).DisplayName = "Query"
      tcVAR.Item(0).Switch = "query"
      ' Query and set share position 3. The parent list is marked to use only the selected item.
      tcVAR.Item(0).SyntaxPosition = 3
      tcVAR.Item(0).Index = 0
      tcVAR.Item(0).SubCommandsCollection = InitializeFSUtilDirtyQueryData()

      tcVAR.Item(1).DisplayName = "Set"
      tcVAR.Item(1).Switch = "set"
      tcVAR.Item(1).SyntaxPosition = 3
      tcVAR.Item(1).Index = 1
      tcVAR.Item(1).SubCommandsCollection = InitializeFSUtilDirtySetData()

      Return tcVAR
   End Function

End Module
