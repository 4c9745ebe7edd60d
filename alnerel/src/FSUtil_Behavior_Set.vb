' Builds the leaf list for the behavior set command. It holds six settings and a Help entry, each
' at its own fixed syntax position from 4 to 10. The first three are No/Yes combo boxes, and the
' next three take free text. Every setting is flagged ExclusiveToAll.
Option Strict On
Option Explicit On

Imports Microsoft.Win32

Module FSUtil_Behavior_Set
    Public Function InitializeFSUtilBehaviorSetData() As MyCommandItemCollection

      Dim tcVAR As New MyCommandItemCollection
      ' Seven entries, indexes 0 to 6. The ReDim bound below must stay one less than this count.
      tcVAR.Count = 7
      ReDim tcVAR.Item(6)
      tcVAR.ExtractDataOfSelectedItemOnly = False
      tcVAR.IsEndOfBranch = True

      tcVAR.CurrentlySelectedItemIndex = -1
      tcVAR.ParentName = "FSUtil"

      With tcVAR.Item(0)
         .Index = 0
         .DisplayName = "Disable 8dot3"
         .Switch = "disable8dot3"
         ' The same ExclusiveToAll flag is set on all six settings, but not on Help.
         .ExclusiveToAll = True
         .InputControlType = InputControlTypeEnum.ComboBox

         ' Each No/Yes combo box holds two entries, so its ReDim bound is 1.
         .ComboBoxItems.Count = 2
         ReDim .ComboBoxItems.Item(1)

         ' No maps to the value 0 and Yes to 1, in every combo box in this list.
         .ComboBoxItems.Item(0).DisplayName = "No"
         .ComboBoxItems.Item(0).Switch = "0"

         .ComboBoxItems.Item(1).DisplayName = "Yes"
         .ComboBoxItems.Item(1).Switch = "1"

         .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         .SyntaxPosition = 4
      End With

      With tcVAR.Item(1)
         .Index = 1
         .DisplayName = "Allow Extended Char Set"
         .Switch = "allowextchar"
         .InputControlType = InputControlTypeEnum.ComboBox
         .ExclusiveToAll = True

         .ComboBoxItems.Count = 2
         ReDim .ComboBoxItems.Item(1)

         .ComboBoxItems.Item(0).DisplayName = "No"
         .ComboBoxItems.Item(0).Switch = "0"

         .ComboBoxItems.Item(1).DisplayName = "Yes"
         .ComboBoxItems.Item(1).Switch = "1"

         .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         .SyntaxPosition = 5
      End With

      With tcVAR.Item(2)
         .Index = 2
         .DisplayName = "Disable Last Access"
         .Switch = "disablelastaccess"
         .InputControlType = InputControlTypeEnum.ComboBox
         .ExclusiveToAll = True

         .ComboBoxItems.Count = 2
         ReDim .ComboBoxItems.Item(1)

         .ComboBoxItems.Item(0).DisplayName = "No"
         .ComboBoxItems.Item(0).Switch = "0"
         .ComboBoxItems.Item(1).DisplayName = "Yes"
         .ComboBoxItems.Item(1).Switch = "1"

         .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         .SyntaxPosition = 6
      End With

      With tcVAR.Item(3)
         .Index = 3
         .DisplayName = "Quota Notify"
         .Switch = "quotanotify"
         ' Quota notify, MFT zone and memory usage are plain text boxes, so any value typed in is
         ' taken as is.
         .InputControlType = InputControlTypeEnum.TextBox
         .ExclusiveToAll = True
         .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         .SyntaxPosition = 7
      End With

      With tcVAR.Item(4)
         .Index = 4
         .DisplayName = "Master File Table Zone"
         .Switch = "mftzone"
         .InputControlType = InputControlTypeEnum.TextBox
         .ExclusiveToAll = True
         .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         .SyntaxPosition = 8
      End With

      With tcVAR.Item(5)
         .Index = 5
         .DisplayName = "memory usage"
         .Switch = "memoryusage"
         .InputControlType = InputControlTypeEnum.TextBox
         .ExclusiveToAll = True
         .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
         .SyntaxPosition = 9
      End With

      With tcVAR.Item(6)
         .Index = 6
         .DisplayName = "Help"
         .Switch = ""
         .ExecuteOnDBLClick = True

         .PermanentBgColor = globalHelpItemBackgroundColoR_
         .IsHelpItem = True
         ' Help comes last, at position 10, after the six settings at 4 to 9.
         .SyntaxPosition = 10
      End With

      Return tcVAR
   End Function

End Module
