''' <summary>
''' Builds the option list for the volume add verb as one flat leaf collection. The item from
''' InitializeMacfileServerSharedSwitchData comes first, then name, root path, read-only, password
''' and maximum-users entries, and a Help entry last. Entries are appended by ReDim Preserve, with
''' itmindx as slot and Index and syntaxPos rising per entry. Two of the entries fill their own
''' ComboBoxItems lists. Count is written once, after the Help append.
''' </summary>
Module MacFile_Volume_Add
    Public Function InitializeMacFileVolumeAddData() As MyCommandItemCollection
        Dim myMacFileVolumeAddRoot As New MyCommandItemCollection
        With myMacFileVolumeAddRoot
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim myMacFileVolumeAddItem As New MyCommandItem
        Dim itmindx As Integer = -1
        ' The counter starts at 3 rather than 2, so the shared item lands at position 4, one past
        ' the verb's position 3 in the Volume collection. The positions then run from 4 to 10.
        Dim syntaxPos As Integer = 3
        'setting the shared switch as the first part of the syntax
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeAddRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = InitializeMacfileServerSharedSwitchData()
            .Item(itmindx).Index = itmindx
            .Item(itmindx).SyntaxPosition = syntaxPos
        End With
        myMacFileVolumeAddItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeAddItem
            .Index = itmindx
            .DisplayName = "Volume Name"
            .Switch = "/name:"
            ' Both the name and the root directory path are marked required. The other entries are
            ' optional.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileVolumeAddRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileVolumeAddItem
        End With
        myMacFileVolumeAddItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeAddItem
            .Index = itmindx
            .DisplayName = "Root Directory Path"
            .Switch = "/path:"
            ' The root path opens a folder picker and is auto-quoted.
            .BrowseDialogType = BrowseDialogTypeStruct.Folder
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileVolumeAddRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileVolumeAddItem
        End With
        myMacFileVolumeAddItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeAddItem
            .Index = itmindx
            .DisplayName = "Read Only"
            .Switch = "/readonly:"
            .InputControlType = InputControlTypeEnum.ComboBox
            With myMacFileVolumeAddItem.ComboBoxItems
                ' ReDim without Preserve creates a fresh array with bounds 0 to 1. That gives two
                ' choices, which matches Count = 2.
                ReDim .Item(1)
                .Count = 2
                .Item(0).DisplayName = "True"
                ' Switch holds the lowercase token and DisplayName holds the capitalised label
                ' shown for it.
                .Item(0).Switch = "true"
                .Item(1).DisplayName = "False"
                .Item(1).Switch = "false"
            End With
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileVolumeAddRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileVolumeAddItem
        End With
        myMacFileVolumeAddItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeAddItem
            .Index = itmindx
            .DisplayName = "Password"
            .Switch = "/password:"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileVolumeAddRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileVolumeAddItem
        End With
        myMacFileVolumeAddItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeAddItem
            .Index = itmindx
            .DisplayName = "Maximum Users"
            .Switch = "/maxusers:"
            ' TextAndComboBox pairs free text with a preset list. The list here has a single
            ' choice.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            With myMacFileVolumeAddItem.ComboBoxItems
                ' An upper bound of 0 gives exactly one element, consistent with Count = 1.
                ReDim .Item(0)
                .Count = 1
                .Item(0).DisplayName = "Unlimited"
                .Item(0).Switch = "unlimited"
            End With
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileVolumeAddRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileVolumeAddItem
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
        With myMacFileVolumeAddRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myHelpItem
            ' Help occupies slot 6, so Count becomes 7.
            .Count = itmindx + 1
        End With
        Return myMacFileVolumeAddRoot
    End Function
End Module
