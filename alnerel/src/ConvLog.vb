''' <summary>
''' Builds the field list for the convlog command as a leaf collection: eight option fields in a
''' fixed order, followed by a help item. Each field takes the next index and the next syntax
''' position. It is set up as a combo box, text box or check box, then copied into the growing Item
''' array. Extraction is not limited to the selected item. Count is fixed at the end from the last
''' index used.
''' </summary>
Module ConvLog

    Public Function InitializeConvLogData() As MyCommandItemCollection
        With InitializeConvLogData
            ' False together with IsEndOfBranch marks this as a bottom-level collection, unlike
            ' the selector collections, which set this flag to True and have no IsEndOfBranch.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            ' -1 matches no item, because the indices assigned below start at 0.
            .CurrentlySelectedItemIndex = -1

            Dim myItem As New MyCommandItem

            ' Both counters are bumped before each item is filled. The first field gets index 0
            ' and position 4, and the help item ends at index 8 and position 12.
            Dim curCount As Integer = -1
            Dim syntaxPos As Integer = 3

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Input File Format"
                .Switch = "-i"

                '/ Put items to combo box
                .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
                .ComboBoxItems.Count = 3

                .ComboBoxItems.Item(0).DisplayName = "IIS log file format"
                .ComboBoxItems.Item(0).Switch = "i"

                .ComboBoxItems.Item(1).DisplayName = "NCSA Common log file format"
                .ComboBoxItems.Item(1).Switch = "n"

                .ComboBoxItems.Item(2).DisplayName = "W3C Extended log file format"
                .ComboBoxItems.Item(2).Switch = "e"

                .InputControlType = InputControlTypeEnum.ComboBox
                ' This is set only on the two combo boxes of this command; none of the Httpcfg
                ' combo boxes set it.
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ' ReDim Preserve grows the array to curCount + 1 slots and keeps the earlier
                ' items, and the next line fills the new last slot. If this is left out, the
                ' assignment indexes past the end of the array.
                ReDim Preserve InitializeConvLogData.Item(curCount)
                InitializeConvLogData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Input File Name"

                ' The filter is one description|pattern pair naming the *.log type. More types
                ' would be appended as further pairs separated by the same bar.
                .FileFilterString = "Log files(*.log)|*.log"
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen

                ' This is the only field of this command marked required; every other field and
                ' the help item leave IsRequired unset.
                .IsRequired = True

                ' This field sets no Switch, so, unlike its neighbours, it carries no switch text
                ' of its own.
                .InputControlType = InputControlTypeEnum.TextBox

                ' AutoQuote is set on the two path fields, the input file name and the output
                ' directory.
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeConvLogData.Item(curCount)
                InitializeConvLogData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Output Type Default"
                ' A plain text box with a switch, with no browse dialog and no quoting set.
                .Switch = "-t"

                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeConvLogData.Item(curCount)
                InitializeConvLogData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "IIS Log Input File Date Format"
                .Switch = "-l"

                '/ Put items to combo box
                .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
                .ComboBoxItems.Count = 3

                .ComboBoxItems.Item(0).DisplayName = "MM/DD/YY default (U.S. date format)"
                .ComboBoxItems.Item(0).Switch = "0"

                .ComboBoxItems.Item(1).DisplayName = "YY/MM/DD (Japanese date format)"
                .ComboBoxItems.Item(1).Switch = "1"

                .ComboBoxItems.Item(2).DisplayName = "DD.MM.YY (German date format)"
                .ComboBoxItems.Item(2).Switch = "2"

                .InputControlType = InputControlTypeEnum.ComboBox
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeConvLogData.Item(curCount)
                InitializeConvLogData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Output Directory"
                .Switch = "-o"

                ' This field uses a folder browse dialog and no file filter, unlike the input file
                ' field.
                .BrowseDialogType = BrowseDialogTypeStruct.Folder

                .InputControlType = InputControlTypeEnum.TextBox

                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeConvLogData.Item(curCount)
                InitializeConvLogData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Save Non-HTTP Transaction Entries To .dmpFile"
                .Switch = "-x"

                ' The three check-box fields set only a switch and no combo items, text filter or
                ' quoting.
                .InputControlType = InputControlTypeEnum.CheckBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeConvLogData.Item(curCount)
                InitializeConvLogData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Enable DNS Replacement Of User IP During Conversion"
                .Switch = "-d"

                .InputControlType = InputControlTypeEnum.CheckBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeConvLogData.Item(curCount)
                InitializeConvLogData.Item(curCount) = myItem

            End With

            '------------------------
            With myItem

                '/////////////////////////////////////
                '/ Syntax item
                '/////////////////////////////////////

                myItem = InitializeMyCommandItem()

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Continue Logging If Incorrectly Formatted Line Is Found"
                .Switch = "-c"

                .InputControlType = InputControlTypeEnum.CheckBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeConvLogData.Item(curCount)
                InitializeConvLogData.Item(curCount) = myItem

            End With

            '/////////////////////////////////////
            '/ Help item
            '/////////////////////////////////////

            Dim helpItem As New MyCommandItem

            With helpItem

                curCount += 1
                syntaxPos += 1

                .Index = curCount
                .DisplayName = "Help"
                .Switch = "/?"

                ' ExecuteOnDBLClick is set here as on the cmstp Help item, and on none of the
                ' option fields above.
                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_

                .IsHelpItem = True

                .SyntaxPosition = syntaxPos

                ReDim Preserve InitializeConvLogData.Item(curCount)
                InitializeConvLogData.Item(curCount) = helpItem

            End With

            '------------------------
            .Count = curCount + 1

        End With
    End Function

End Module
