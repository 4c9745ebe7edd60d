''' <summary>
''' Builds and returns the option list for the Netsh WINS Server Show Database command as a
''' MyCommandItemCollection. The function fills its implicit return variable directly: it sizes the
''' Item array, then places six parameter items and a trailing help item into slots 0 to 6. Each
''' item's Index matches its slot, and SyntaxPosition runs from 6 to 12 in the same order. Only the
''' Servers item is marked required. The record type and start options offer fixed choices through
''' combo box entries.
''' </summary>
Module WINS_Server_Show_Database
    Public Function InitializeNetshWINSServerShowDatabaseData() As MyCommandItemCollection
        Dim MyCommandItem1 As New MyCommandItem
        Dim MyCommandItem2 As New MyCommandItem
        Dim MyCommandItem3 As New MyCommandItem
        Dim MyCommandItem4 As New MyCommandItem
        Dim MyCommandItem5 As New MyCommandItem
        Dim MyCommandItem6 As New MyCommandItem

        ' Count must agree with the array size. ReDim Item(6) sets an upper bound of 6, which
        ' gives slots 0 through 6, the 7 counted here. Adding or removing an item means updating
        ' both numbers.
        InitializeNetshWINSServerShowDatabaseData.Count = 7
        ReDim InitializeNetshWINSServerShowDatabaseData.Item(6)
        InitializeNetshWINSServerShowDatabaseData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshWINSServerShowDatabaseData.IsEndOfBranch = True
        ' -1 lies outside the valid slot range 0 to 6, so the collection starts with no item
        ' selected.
        InitializeNetshWINSServerShowDatabaseData.CurrentlySelectedItemIndex = -1
        InitializeNetshWINSServerShowDatabaseData.ParentName = "Netsh WINS Server Show Database"

        MyCommandItem1.Index = 0
        MyCommandItem1.DisplayName = "Servers"
        MyCommandItem1.Switch = "servers="
        ' Group 50 is also given to the server fields of the other Show commands in this document,
        ' so they all share one group number.
        MyCommandItem1.SharedValuesGroupIndex = 50
        MyCommandItem1.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem1.ConcatenateTextValueToPrevText = True
        MyCommandItem1.AutoQuote = True
        MyCommandItem1.IsRequired = True
        MyCommandItem1.SyntaxPosition = 6
        InitializeNetshWINSServerShowDatabaseData.Item(0) = MyCommandItem1

        MyCommandItem2.Index = 1
        MyCommandItem2.DisplayName = "Record Type"
        MyCommandItem2.Switch = "rectype="
        MyCommandItem2.InputControlType = InputControlTypeEnum.ComboBox
        MyCommandItem2.AutoQuote = True
        ' Three choices with an upper bound of 2. Each Switch holds the number the choice stands
        ' for; for example, Static is 1 and Dynamic is 2.
        MyCommandItem2.ComboBoxItems.Count = 3
        ReDim MyCommandItem2.ComboBoxItems.Item(2)
        MyCommandItem2.ComboBoxItems.Item(0).DisplayName = "Both (Default)"
        MyCommandItem2.ComboBoxItems.Item(0).Switch = "0"
        MyCommandItem2.ComboBoxItems.Item(1).DisplayName = "Static"
        MyCommandItem2.ComboBoxItems.Item(1).Switch = "1"
        MyCommandItem2.ComboBoxItems.Item(2).DisplayName = "Dynamic"
        MyCommandItem2.ComboBoxItems.Item(2).Switch = "2"
        MyCommandItem2.ConcatenateTextValueToPrevText = True
        MyCommandItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem2.SyntaxPosition = 7
        InitializeNetshWINSServerShowDatabaseData.Item(1) = MyCommandItem2

        MyCommandItem3.Index = 2
        MyCommandItem3.DisplayName = "Record Count"
        MyCommandItem3.Switch = "count="
        MyCommandItem3.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem3.AutoQuote = True
        MyCommandItem3.ConcatenateTextValueToPrevText = True
        MyCommandItem3.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem3.SyntaxPosition = 8
        InitializeNetshWINSServerShowDatabaseData.Item(2) = MyCommandItem3

        MyCommandItem4.Index = 3
        MyCommandItem4.DisplayName = "Start"
        MyCommandItem4.Switch = "start="
        MyCommandItem4.InputControlType = InputControlTypeEnum.ComboBox
        MyCommandItem4.AutoQuote = True
        ' Two choices with an upper bound of 1. Switch 0 and Switch 1 pick the end of the database
        ' to start from, as the display names state.
        MyCommandItem4.ComboBoxItems.Count = 2
        ReDim MyCommandItem4.ComboBoxItems.Item(1)
        MyCommandItem4.ComboBoxItems.Item(0).DisplayName = "0-From beginning of database (default)"
        MyCommandItem4.ComboBoxItems.Item(0).Switch = "0"
        MyCommandItem4.ComboBoxItems.Item(1).DisplayName = "1-From end of database"
        MyCommandItem4.ComboBoxItems.Item(1).Switch = "1"
        MyCommandItem4.ConcatenateTextValueToPrevText = True
        MyCommandItem4.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem4.SyntaxPosition = 9
        InitializeNetshWINSServerShowDatabaseData.Item(3) = MyCommandItem4

        MyCommandItem5.Index = 4
        MyCommandItem5.DisplayName = "End Char"
        MyCommandItem5.Switch = "endchar="
        MyCommandItem5.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem5.AutoQuote = True
        MyCommandItem5.ConcatenateTextValueToPrevText = True
        MyCommandItem5.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem5.SyntaxPosition = 10
        InitializeNetshWINSServerShowDatabaseData.Item(4) = MyCommandItem5

        MyCommandItem6.Index = 5
        MyCommandItem6.DisplayName = "File"
        MyCommandItem6.Switch = "file="
        MyCommandItem6.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem6.AutoQuote = True
        ' File is the only item in this command with a browse dialog, and it uses the file-save
        ' kind.
        MyCommandItem6.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileSave
        MyCommandItem6.ConcatenateTextValueToPrevText = True
        MyCommandItem6.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem6.SyntaxPosition = 11
        InitializeNetshWINSServerShowDatabaseData.Item(5) = MyCommandItem6

        ' Help is declared after the other items but goes last, in slot 6. It uses the help
        ' background color instead of the group color. It is the only item here flagged as a help
        ' item and run on double-click, and it sets no input control type.
        Dim MyCommandItem7 As New MyCommandItem
        MyCommandItem7.Index = 6
        MyCommandItem7.DisplayName = "Help"
        MyCommandItem7.Switch = "/?"
        MyCommandItem7.ExecuteOnDBLClick = True
        MyCommandItem7.PermanentBgColor = globalHelpItemBackgroundColoR_
        MyCommandItem7.IsHelpItem = True
        MyCommandItem7.SyntaxPosition = 12
        InitializeNetshWINSServerShowDatabaseData.Item(6) = MyCommandItem7
    End Function
End Module
