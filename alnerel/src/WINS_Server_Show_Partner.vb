''' <summary>
''' Builds the field list for Netsh WINS Server Show Partner as a two-slot end-of-branch collection:
''' a partner-type combo box at syntax position 6 and a help entry at 7. Each item is filled in a
''' local variable and then stored in its slot. Because ExtractDataOfSelectedItemOnly is False, a
''' filled field is read even when it is not the selected one.
''' </summary>
Module WINS_Server_Show_Partner
    ''' <summary>
    ''' Builds "Netsh WINS Server Show Partner": one partner-type choice plus help.
    ''' </summary>
    Public Function InitializeNetshWINSServerShowPartnerData() As MyCommandItemCollection
        Dim MyCommandItem1 As New MyCommandItem()

        ' Count 2 matches ReDim Item(1).
        InitializeNetshWINSServerShowPartnerData.Count = 2
        ReDim InitializeNetshWINSServerShowPartnerData.Item(1)
        InitializeNetshWINSServerShowPartnerData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshWINSServerShowPartnerData.IsEndOfBranch = True
        InitializeNetshWINSServerShowPartnerData.CurrentlySelectedItemIndex = -1
        InitializeNetshWINSServerShowPartnerData.ParentName = "Netsh WINS Server Show Partner"

        MyCommandItem1.Index = 0
        MyCommandItem1.DisplayName = "Partner Type"
        MyCommandItem1.Switch = "type="
        MyCommandItem1.InputControlType = InputControlTypeEnum.ComboBox
        MyCommandItem1.AutoQuote = True
        ' Four choices, so the ReDim upper bound is 3. Each code from 0 to 3 equals its entry's
        ' slot.
        MyCommandItem1.ComboBoxItems.Count = 4
        ReDim MyCommandItem1.ComboBoxItems.Item(3)
        ' The word Default appears only in the label; nothing here marks this choice as
        ' preselected.
        MyCommandItem1.ComboBoxItems.Item(0).DisplayName = "All (Default)"
        MyCommandItem1.ComboBoxItems.Item(0).Switch = "0"
        MyCommandItem1.ComboBoxItems.Item(1).DisplayName = "Pull"
        MyCommandItem1.ComboBoxItems.Item(1).Switch = "1"
        MyCommandItem1.ComboBoxItems.Item(2).DisplayName = "Push"
        MyCommandItem1.ComboBoxItems.Item(2).Switch = "2"
        MyCommandItem1.ComboBoxItems.Item(3).DisplayName = "Push/Pull"
        MyCommandItem1.ComboBoxItems.Item(3).Switch = "3"
        MyCommandItem1.ConcatenateTextValueToPrevText = True
        MyCommandItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' No field here is required. Help follows at position 7.
        MyCommandItem1.SyntaxPosition = 6
        InitializeNetshWINSServerShowPartnerData.Item(0) = MyCommandItem1

        ' Named MyCommandItem3 though it fills slot 1; Index and the Item slot decide placement,
        ' and no MyCommandItem2 exists.
        Dim MyCommandItem3 As New MyCommandItem
        MyCommandItem3.Index = 1
        MyCommandItem3.DisplayName = "Help"
        MyCommandItem3.Switch = "/?"
        MyCommandItem3.ExecuteOnDBLClick = True
        ' Help uses the help background color, not the group 1 color of the partner-type field.
        MyCommandItem3.PermanentBgColor = globalHelpItemBackgroundColoR_
        MyCommandItem3.IsHelpItem = True
        MyCommandItem3.SyntaxPosition = 7
        InitializeNetshWINSServerShowPartnerData.Item(1) = MyCommandItem3

    End Function
End Module
