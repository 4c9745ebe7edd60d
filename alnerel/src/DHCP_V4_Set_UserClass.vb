''' <summary>
''' Builds the input items for the DHCP v4 "set userclass" command screen: target server, a name
''' text box and Help, in that order. Index runs 0 to 2 and SyntaxPosition takes 4, 9, 10, with
''' Count set once all three are stored.
''' </summary>
Module DHCP_V4_Set_UserClass
    Public Function InitializeNetshDHCPV4SetUserClassData() As MyCommandItemCollection

        InitializeNetshDHCPV4SetUserClassData = New MyCommandItemCollection
        With InitializeNetshDHCPV4SetUserClassData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim cmdItem As MyCommandItem = New MyCommandItem
        Dim arrIndex As Integer = -1
        Dim sytacticalIndex As Integer = 7 'note: we substracted 2 form our original number coz this is the 2nd command after the command 'set optionvalue' not the non filtered first command


        ' A fresh item from InitializeMyCommandItem() replaces the New object made above.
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
            ' Target server uses the fixed position 4 and shared group 9, as in the other DHCP v4
            ' builders.
            .SyntaxPosition = 4
        End With
        ReDim Preserve InitializeNetshDHCPV4SetUserClassData.Item(arrIndex) : InitializeNetshDHCPV4SetUserClassData.Item(arrIndex) = cmdItem


        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "name"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' name sits at syntax position 9. It has no Switch and is not marked IsRequired.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4SetUserClassData.Item(arrIndex) : InitializeNetshDHCPV4SetUserClassData.Item(arrIndex) = cmdItem


        ' Help is a plain New MyCommandItem and only has the fields set below.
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
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4SetUserClassData.Item(arrIndex) : InitializeNetshDHCPV4SetUserClassData.Item(arrIndex) = itemHelp

        ' Three items leave arrIndex at 2, so Count is 3.
        InitializeNetshDHCPV4SetUserClassData.Count = arrIndex + 1
    End Function
End Module
