''' <summary>
''' Builds the leaf collection for adding an image group: progress and verbose check boxes, a
''' required group name, an optional server name and a help item. Each option is filled in a fresh
''' MyCommandItem and then copied into a slot that ReDim Preserve adds to the array. The collection
''' sets IsEndOfBranch and turns ExtractDataOfSelectedItemOnly off, unlike the branching levels
''' above it. Positions come from a local counter that starts at the global base and steps once for
''' every item.
''' </summary>
Module WdsUtil_Add_ImageGroup

    Public Function InitializeWdsUtilAddImageGroupData() As MyCommandItemCollection
        With InitializeWdsUtilAddImageGroupData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim cmdItem As MyCommandItem = Nothing
            Dim index As Integer = -1

            ' The base is one past the value the parent rewound the counter to. If the parent left
            ' it at 13, the base is 14, and the local counter hands out 17, 18 and 19 to group
            ' name, server name and help.
            globalNextSyntaxPosition_ += 1
            Dim preCurrentGlobalSyntaxPosition As Integer = globalNextSyntaxPosition_
            Dim postCurrentGlobalSyntaxPosition As Integer = preCurrentGlobalSyntaxPosition

            ' Basic Options
            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Display progress status"
            cmdItem.Switch = "/progress"
            cmdItem.SharedValuesGroupIndex = 65 '  common tag
            cmdItem.InputControlType = InputControlTypeEnum.CheckBox
            cmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' Progress and verbose take fixed positions 2 and 3 instead of the counter, although
            ' the counter still steps past them. The sibling leaf collections use the same fixed
            ' values.
            cmdItem.SyntaxPosition = 2

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem

            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Display verbose output"
            cmdItem.Switch = "/verbose"
            cmdItem.SharedValuesGroupIndex = 66 '  common tag
            cmdItem.InputControlType = InputControlTypeEnum.CheckBox
            cmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            cmdItem.SyntaxPosition = 3

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem


            'Item Targets
            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Image Group name"
            cmdItem.Switch = "/imagegroup:"
            cmdItem.InputControlType = InputControlTypeEnum.TextBox
            ' The group name is the only required entry here; the server name below is left
            ' optional.
            cmdItem.IsRequired = True
            cmdItem.AutoQuote = True
            ' The switch ends in a colon and the text is set to join the previous text, with
            ' AutoQuote on, so the typed value goes right after "/imagegroup:".
            cmdItem.ConcatenateTextValueToPrevText = True
            cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem
            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Server name "
            cmdItem.Switch = "/server:"
            ' Tag 67 is also set on the "/server:" items in the boot and install image leaves.
            cmdItem.SharedValuesGroupIndex = 67 '  common tag
            cmdItem.InputControlType = InputControlTypeEnum.TextBox
            cmdItem.AutoQuote = True
            cmdItem.ConcatenateTextValueToPrevText = True
            cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem


            ' The help item is made with New, not InitializeMyCommandItem. It gets only the type's
            ' defaults plus the fields set below, and it takes the last position.
            Dim helpItem As New MyCommandItem
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            helpItem.Index = index
            helpItem.DisplayName = "Help"
            helpItem.Switch = "/?"
            helpItem.ExecuteOnDBLClick = True
            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True
            helpItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = helpItem

            ' Index ends at 4 after five entries, so Count becomes 5.
            .Count = index + 1
        End With
    End Function

End Module
