' Builds the leaf list for the behavior query command. It holds one required combo box that picks
' which setting to query, and a Help entry. Both use fixed syntax positions, not
' globalNextSyntaxPosition_.
Option Strict On
Option Explicit On

Imports Microsoft.Win32

Module FSUtil_Behavior_Query
   Public Function InitializeFSUtilBehaviorQueryData() As MyCommandItemCollection

      Dim tcVAR As New MyCommandItemCollection


      ' Count is set by hand, so it must match the ReDim on the next line. Upper bound 1 gives two
      ' slots.
      tcVAR.Count = 2
      ReDim tcVAR.Item(1)
      tcVAR.ExtractDataOfSelectedItemOnly = False
      tcVAR.IsEndOfBranch = True

      tcVAR.CurrentlySelectedItemIndex = -1
      tcVAR.ParentName = "FSUtil"

      With tcVAR.Item(0)
         .Index = 0
         .DisplayName = "Option"
         .InputControlType = InputControlTypeEnum.ComboBox


         ' Upper bound 5 gives six combo entries, which matches this count. Each entry's Switch
         ' holds the setting name.
         .ComboBoxItems.Count = 6
         ReDim .ComboBoxItems.Item(5)
         .ComboBoxItems.Item(0).DisplayName = "Disable 8.3 character-length file names."
         .ComboBoxItems.Item(0).Switch = "disable8dot3"
         .ComboBoxItems.Item(1).DisplayName = "Allow extended character set"
         .ComboBoxItems.Item(1).Switch = "allowextchar"
         .ComboBoxItems.Item(2).DisplayName = "Disable last access timestamp updates"
         .ComboBoxItems.Item(2).Switch = "disablelastaccess"
         .ComboBoxItems.Item(3).DisplayName = "Quota notify"
         .ComboBoxItems.Item(3).Switch = "quotanotify"
         .ComboBoxItems.Item(4).DisplayName = "Master file table zone."
         .ComboBoxItems.Item(4).Switch = "mftzone"
         .ComboBoxItems.Item(5).DisplayName = "Memory usage"
         .ComboBoxItems.Item(5).Switch = "memoryusage"

         .IsRequired = True
         .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
         ' Position 4 follows the query and set items, which the parent places at 3.
         .SyntaxPosition = 4
      End With

      With tcVAR.Item(1)
         .Index = 1
         .DisplayName = "Help"
         .Switch = ""
         .ExecuteOnDBLClick = True

         .PermanentBgColor = globalHelpItemBackgroundColoR_
         .IsHelpItem = True
         ' Help takes position 5, right after the option.
         .SyntaxPosition = 5
      End With

      Return tcVAR
   End Function

End Module
