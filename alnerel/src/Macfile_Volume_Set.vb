''' <summary>
''' Builds the option list for the volume set verb as one flat leaf collection. The item from
''' InitializeMacfileServerSharedSwitchData comes first, then name, read-only, password and
''' maximum-users entries, and a Help entry last. It mirrors the add-verb list without the root-path
''' entry, so each entry from read-only onward sits one slot and one position lower than in that
''' list. Entries are appended by ReDim Preserve, with itmindx as slot and Index and syntaxPos
''' rising by one. Count is set only after the final append.
''' </summary>
Module MacFile_Volume_Set
    Public Function InitializeMacFileVolumeSetData() As MyCommandItemCollection
        Dim myMacFileVolumeSetRoot As New MyCommandItemCollection
        With myMacFileVolumeSetRoot
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim myMacFileVolumeSetItem As New MyCommandItem
        Dim itmindx As Integer = -1
        ' Starting at 3 places the shared item at position 4, after the verb's position 3. The
        ' positions then run 4, 5, 6, 7, 8 and end with Help at 9.
        Dim syntaxPos As Integer = 3
        'setting the shared switch as the first part of the syntax
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeSetRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = InitializeMacfileServerSharedSwitchData()
            .Item(itmindx).Index = itmindx
            .Item(itmindx).SyntaxPosition = syntaxPos
        End With
        myMacFileVolumeSetItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeSetItem
            .Index = itmindx
            .DisplayName = "Volume Name"
            .Switch = "/name:"
            ' The volume name is the only required entry in this collection.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileVolumeSetRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileVolumeSetItem
        End With
        myMacFileVolumeSetItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeSetItem
            .Index = itmindx
            .DisplayName = "Read Only"
            .Switch = "/readonly:"
            .InputControlType = InputControlTypeEnum.ComboBox
            With myMacFileVolumeSetItem.ComboBoxItems
                ' A fresh array with bounds 0 to 1 holds the two choices, matching Count = 2. Each
                ' choice's Switch is the lowercase form of its DisplayName.
                ReDim .Item(1)
                .Count = 2
                .Item(0).DisplayName = "True"
                .Item(0).Switch = "true"
                .Item(1).DisplayName = "False"
                .Item(1).Switch = "false"
            End With
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileVolumeSetRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileVolumeSetItem
        End With
        myMacFileVolumeSetItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeSetItem
            .Index = itmindx
            .DisplayName = "Password"
            .Switch = "/password:"
            ' Password sets neither AutoQuote nor IsRequired.
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileVolumeSetRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileVolumeSetItem
        End With
        myMacFileVolumeSetItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeSetItem
            .Index = itmindx
            .DisplayName = "Maximum Users"
            .Switch = "/maxusers:"
            ' Free text combined with a one-entry preset list. ReDim .Item(0) below creates
            ' exactly that one element, matching Count = 1.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            With myMacFileVolumeSetItem.ComboBoxItems
                ReDim .Item(0)
                .Count = 1
                .Item(0).DisplayName = "Unlimited"
                .Item(0).Switch = "unlimited"
            End With
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileVolumeSetRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileVolumeSetItem
        End With
        ' insert Help here
        Dim myHelpItem As New MyCommandItem
        itmindx += 1
        syntaxPos += 1
        With myHelpItem
            .Index = itmindx
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileVolumeSetRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myHelpItem
            ' Help is in slot 5, so Count becomes 6.
            .Count = itmindx + 1
        End With
        Return myMacFileVolumeSetRoot
    End Function
End Module
