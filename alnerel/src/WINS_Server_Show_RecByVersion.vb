''' <summary>
''' Builds the field list for Netsh WINS Server Show RecByVersion as a seven-slot end-of-branch
''' collection. Six parameter fields, server, maxver, minver, name, endchar and case, take syntax
''' positions 6 to 11 in slot order, and help takes 12. Each item is filled in its own local
''' variable and then stored in its slot. Only the server field is required, and it alone joins
''' shared value group 50.
''' </summary>
Module WINS_Server_Show_RecByVersion
    ''' <summary>
    ''' Builds "Netsh WINS Server Show RecByVersion": server, version range, record name, end char,
    ''' case and help.
    ''' </summary>
    Public Function InitializeNetshWINSServerShowRecByVersionData() As MyCommandItemCollection
        Dim MyCommandItem1 As New MyCommandItem
        Dim MyCommandItem2 As New MyCommandItem
        Dim MyCommandItem3 As New MyCommandItem
        Dim MyCommandItem4 As New MyCommandItem
        Dim MyCommandItem5 As New MyCommandItem
        Dim MyCommandItem6 As New MyCommandItem
        ' Seven locals for seven slots, each used once; MyCommandItem7 becomes help.
        Dim MyCommandItem7 As New MyCommandItem

        ' Count 7 matches ReDim Item(6), which gives slots 0 to 6.
        InitializeNetshWINSServerShowRecByVersionData.Count = 7
        ' ReDim gives the collection a new seven-slot array; fields are then placed by slot, not
        ' appended, so Count alone fills nothing.
        ReDim InitializeNetshWINSServerShowRecByVersionData.Item(6)
        InitializeNetshWINSServerShowRecByVersionData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshWINSServerShowRecByVersionData.IsEndOfBranch = True
        InitializeNetshWINSServerShowRecByVersionData.CurrentlySelectedItemIndex = -1
        InitializeNetshWINSServerShowRecByVersionData.ParentName = "Netsh WINS Server Show RecByVersion"

        MyCommandItem1.Index = 0
        MyCommandItem1.DisplayName = "Server IP"
        ' Each field switch ends in = ahead of its value, unlike the bare subcommand words of the
        ' Set menu.
        MyCommandItem1.Switch = "server="
        ' Group 50 is shared with the server fields of the other Show lists.
        MyCommandItem1.SharedValuesGroupIndex = 50
        MyCommandItem1.InputControlType = InputControlTypeEnum.TextBox
        ' AutoQuote is set on all six fields, text boxes and the case combo box alike; help alone
        ' omits it.
        MyCommandItem1.AutoQuote = True
        MyCommandItem1.IsRequired = True
        MyCommandItem1.ConcatenateTextValueToPrevText = True
        MyCommandItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem1.SyntaxPosition = 6
        InitializeNetshWINSServerShowRecByVersionData.Item(0) = MyCommandItem1

        ' The variable numbers do not follow the slots: MyCommandItem3 fills slot 1 and
        ' MyCommandItem2 fills slot 4. Index and the Item slot decide placement and must agree.
        MyCommandItem3.Index = 1
        ' The label reads Max Versions while the switch is maxver=; the two strings are set
        ' independently.
        MyCommandItem3.DisplayName = "Max Versions"
        MyCommandItem3.Switch = "maxver="
        MyCommandItem3.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem3.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem3.ConcatenateTextValueToPrevText = True
        MyCommandItem3.AutoQuote = True
        ' maxver precedes minver at positions 7 and 8. Neither is required, and nothing here
        ' compares the two values.
        MyCommandItem3.SyntaxPosition = 7
        InitializeNetshWINSServerShowRecByVersionData.Item(1) = MyCommandItem3

        MyCommandItem4.Index = 2
        MyCommandItem4.DisplayName = "Min Versions"
        MyCommandItem4.Switch = "minver="
        MyCommandItem4.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem4.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem4.ConcatenateTextValueToPrevText = True
        MyCommandItem4.AutoQuote = True
        MyCommandItem4.SyntaxPosition = 8
        InitializeNetshWINSServerShowRecByVersionData.Item(2) = MyCommandItem4

        MyCommandItem5.Index = 3
        MyCommandItem5.DisplayName = "Record Name"
        ' Record name is optional here, unlike the required name= field of the Show Name list.
        MyCommandItem5.Switch = "name="
        MyCommandItem5.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem5.AutoQuote = True
        MyCommandItem5.ConcatenateTextValueToPrevText = True
        MyCommandItem5.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem5.SyntaxPosition = 9
        InitializeNetshWINSServerShowRecByVersionData.Item(3) = MyCommandItem5

        MyCommandItem2.Index = 4
        MyCommandItem2.DisplayName = "End Char"
        ' End char follows name, at 10 after 9, the same order as in Show Name, where it is 7
        ' after 6.
        MyCommandItem2.Switch = "endchar="
        MyCommandItem2.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem2.AutoQuote = True
        MyCommandItem2.ConcatenateTextValueToPrevText = True
        MyCommandItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem2.SyntaxPosition = 10
        InitializeNetshWINSServerShowRecByVersionData.Item(4) = MyCommandItem2

        MyCommandItem6.Index = 5
        MyCommandItem6.DisplayName = "Case"
        MyCommandItem6.Switch = "case="
        ' Case is the only combo box in this list; its codes 0 and 1 equal their slots.
        MyCommandItem6.InputControlType = InputControlTypeEnum.ComboBox
        MyCommandItem6.AutoQuote = True
        ' Two choices, so the ReDim upper bound is 1. Code 0 is the one labelled default.
        MyCommandItem6.ComboBoxItems.Count = 2
        ReDim MyCommandItem6.ComboBoxItems.Item(1)
        MyCommandItem6.ComboBoxItems.Item(0).DisplayName = "Ignore case (Default)"
        MyCommandItem6.ComboBoxItems.Item(0).Switch = "0"
        MyCommandItem6.ComboBoxItems.Item(1).DisplayName = "Create a case-sensitive comparison"
        MyCommandItem6.ComboBoxItems.Item(1).Switch = "1"
        MyCommandItem6.ConcatenateTextValueToPrevText = True
        MyCommandItem6.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem6.SyntaxPosition = 11
        InitializeNetshWINSServerShowRecByVersionData.Item(5) = MyCommandItem6

        MyCommandItem7.Index = 6
        MyCommandItem7.DisplayName = "Help"
        MyCommandItem7.Switch = "/?"
        ' Help is the only entry here set to run on double-click and the only one flagged
        ' IsHelpItem.
        MyCommandItem7.ExecuteOnDBLClick = True
        MyCommandItem7.PermanentBgColor = globalHelpItemBackgroundColoR_
        MyCommandItem7.IsHelpItem = True
        ' Help comes last, at position 12.
        MyCommandItem7.SyntaxPosition = 12
        ' Slot 6 is the array's upper bound; a field inserted before help would move help to slot
        ' 7, Index 7 and position 13, with Count 8 and ReDim Item(7).
        InitializeNetshWINSServerShowRecByVersionData.Item(6) = MyCommandItem7
    End Function
End Module
