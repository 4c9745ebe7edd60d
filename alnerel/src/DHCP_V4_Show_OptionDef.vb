''' <summary>
''' Builds the input items for the DHCP v4 "show optiondef" command screen: target server, an "all"
''' check box, a vendor= class name, and Help. Items are added in order with Index 0 to 3 and
''' SyntaxPosition 4, 9, 10 and 11, and Count is set once the array is complete.
''' </summary>
Module DHCP_V4_Show_OptionDef
    Public Function InitializeNetshDHCPV4ShowOptionDefData() As MyCommandItemCollection

        InitializeNetshDHCPV4ShowOptionDefData = New MyCommandItemCollection
        With InitializeNetshDHCPV4ShowOptionDefData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim cmdItem As MyCommandItem = New MyCommandItem
        Dim arrIndex As Integer = -1
        Dim sytacticalIndex As Integer = 7 'note: we substracted 2 form our original number coz this is the 2nd command after the command 'set optionvalue' not the non filtered first command


        ' Each item starts from InitializeMyCommandItem(); the New object assigned at the
        ' declaration is never stored.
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
            .SyntaxPosition = 4
        End With
        ReDim Preserve InitializeNetshDHCPV4ShowOptionDefData.Item(arrIndex) : InitializeNetshDHCPV4ShowOptionDefData.Item(arrIndex) = cmdItem


        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "All"
            .Switch = "all"
            ' The All item is a CheckBox with the bare switch "all". It has no AutoQuote and no
            ' IsRequired.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' All takes syntax position 9, the first counter value used after target server's
            ' fixed 4.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4ShowOptionDefData.Item(arrIndex) : InitializeNetshDHCPV4ShowOptionDefData.Item(arrIndex) = cmdItem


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
            ' vendor class name is at 10. It has the vendor= switch and the
            ' ConcatenateTextValueToPrevText flag, and it is optional.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4ShowOptionDefData.Item(arrIndex) : InitializeNetshDHCPV4ShowOptionDefData.Item(arrIndex) = cmdItem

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
            ' Help is built from New MyCommandItem and takes the last position, 11.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4ShowOptionDefData.Item(arrIndex) : InitializeNetshDHCPV4ShowOptionDefData.Item(arrIndex) = itemHelp

        ' arrIndex ends at 3 after four items, so Count is 4.
        InitializeNetshDHCPV4ShowOptionDefData.Count = arrIndex + 1
    End Function
End Module
