''' <summary>
''' Builds and returns the option list for the Netsh WINS Server Show RecordCount command. It holds
''' a required server address, two optional version bounds and a help item in slots 0 to 3, with
''' SyntaxPosition 6 to 9.
''' </summary>
Module WINS_Server_Show_RecordCount
    Public Function InitializeNetshWINSServerShowRecordCountData() As MyCommandItemCollection
        Dim MyCommandItem1 As New MyCommandItem
        Dim MyCommandItem2 As New MyCommandItem
        Dim MyCommandItem4 As New MyCommandItem

        ' Count 4 agrees with ReDim Item(3), which gives slots 0 to 3. The -1 set below means
        ' nothing is selected at first.
        InitializeNetshWINSServerShowRecordCountData.Count = 4
        ReDim InitializeNetshWINSServerShowRecordCountData.Item(3)
        InitializeNetshWINSServerShowRecordCountData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshWINSServerShowRecordCountData.IsEndOfBranch = True
        InitializeNetshWINSServerShowRecordCountData.CurrentlySelectedItemIndex = -1
        InitializeNetshWINSServerShowRecordCountData.ParentName = "Netsh WINS Server Show RecordCount"

        ' Variable names do not follow slot order: MyCommandItem4 fills slot 0. The Index value
        ' and the Item slot decide where each option sits, not the variable name.
        MyCommandItem4.Index = 0
        MyCommandItem4.DisplayName = "Server IP"
        MyCommandItem4.Switch = "server="
        ' Group 50 is the same group as the server fields of the other Show commands in this
        ' document.
        MyCommandItem4.SharedValuesGroupIndex = 50
        MyCommandItem4.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem4.AutoQuote = True
        MyCommandItem4.IsRequired = True
        MyCommandItem4.ConcatenateTextValueToPrevText = True
        MyCommandItem4.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem4.SyntaxPosition = 6
        InitializeNetshWINSServerShowRecordCountData.Item(0) = MyCommandItem4

        ' Max Versions and Min Versions are free-text fields without IsRequired, so either one may
        ' be left out.
        MyCommandItem1.Index = 1
        MyCommandItem1.DisplayName = "Max Versions"
        MyCommandItem1.Switch = "maxver="
        MyCommandItem1.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem1.ConcatenateTextValueToPrevText = True
        MyCommandItem1.AutoQuote = True
        MyCommandItem1.SyntaxPosition = 7
        InitializeNetshWINSServerShowRecordCountData.Item(1) = MyCommandItem1

        MyCommandItem2.Index = 2
        MyCommandItem2.DisplayName = "Min Versions"
        MyCommandItem2.Switch = "minver="
        MyCommandItem2.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem2.ConcatenateTextValueToPrevText = True
        MyCommandItem2.AutoQuote = True
        MyCommandItem2.SyntaxPosition = 8
        InitializeNetshWINSServerShowRecordCountData.Item(2) = MyCommandItem2

        ' Help fills the last slot, 3, at SyntaxPosition 9, after both version fields.
        Dim MyCommandItem9 As New MyCommandItem
        MyCommandItem9.Index = 3
        MyCommandItem9.DisplayName = "Help"
        MyCommandItem9.Switch = "/?"
        MyCommandItem9.ExecuteOnDBLClick = True
        MyCommandItem9.PermanentBgColor = globalHelpItemBackgroundColoR_
        MyCommandItem9.IsHelpItem = True
        MyCommandItem9.SyntaxPosition = 9
        InitializeNetshWINSServerShowRecordCountData.Item(3) = MyCommandItem9

    End Function
End Module
