''' <summary>
''' Builds the input items for the DHCP v4 "show optionvalue" command screen. After the shared
''' target server come an "all" check box, an optional user= class name, an optional vendor= class
''' name, and Help. Items are added one by one into the Item array with Index 0 to 4 and
''' SyntaxPosition 4, then 9 to 12. Count is set from the last index once every item is stored.
''' </summary>
Module DHCP_V4_Show_OptionValue
    Public Function InitializeNetshDHCPV4ShowOptionValueData() As MyCommandItemCollection

        InitializeNetshDHCPV4ShowOptionValueData = New MyCommandItemCollection
        With InitializeNetshDHCPV4ShowOptionValueData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim cmdItem As MyCommandItem = New MyCommandItem
        Dim arrIndex As Integer = -1
        Dim sytacticalIndex As Integer = 7 'note: we substracted 2 form our original number coz this is the 2nd command after the command 'set optionvalue' not the non filtered first command


        ' Reassigning from InitializeMyCommandItem() gives each item a fresh starting value
        ' instead of the previous item's settings.
        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "target server"
            .SharedValuesGroupIndex = 9
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Target server has the fixed position 4 and group 9, the same as every other builder
            ' shown here.
            .SyntaxPosition = 4
        End With
        ' Each ReDim Preserve grows Item by one slot and keeps earlier items, so items must be
        ' appended with arrIndex going up in steps of one.
        ReDim Preserve InitializeNetshDHCPV4ShowOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4ShowOptionValueData.Item(arrIndex) = cmdItem


        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "All"
            .Switch = "all"
            ' All is a CheckBox with the bare switch "all". Unlike the text boxes, it has no
            ' AutoQuote.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The counter is at 9, so All is at syntax position 9.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4ShowOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4ShowOptionValueData.Item(arrIndex) = cmdItem


        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "user class name"
            .Switch = "user="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' user class name is at 10, with the user= switch and the
            ' ConcatenateTextValueToPrevText flag, and it is not required.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4ShowOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4ShowOptionValueData.Item(arrIndex) = cmdItem


        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "vendor class name"
            .Switch = "vendor="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' vendor class name is at 11 and is set up the same way as user class name, but with
            ' the vendor= switch.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4ShowOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4ShowOptionValueData.Item(arrIndex) = cmdItem

        ' Help uses New MyCommandItem, not InitializeMyCommandItem(), so it only has the fields
        ' set in the block below.
        Dim itemHelp As MyCommandItem = New MyCommandItem


        arrIndex += 1
        sytacticalIndex += 1
        With itemHelp
            .Index = arrIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help takes the final counter value, 12, so it comes after all other items.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4ShowOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4ShowOptionValueData.Item(arrIndex) = itemHelp

        ' After five items arrIndex is 4, so Count is 5, equal to the Item array's length.
        InitializeNetshDHCPV4ShowOptionValueData.Count = arrIndex + 1
    End Function
End Module
