''' <summary>
''' Builds and returns the option list for the Netsh WINS Server Show Name command. It holds three
''' text box parameters in slots 0 to 2, followed by a help item in slot 3, with SyntaxPosition
''' running from 6 to 9 in slot order.
''' </summary>
Module WINS_Server_Show_Name
    Public Function InitializeNetshWINSServerShowNameData() As MyCommandItemCollection
        Dim MyCommandItem1 As New MyCommandItem
        Dim MyCommandItem2 As New MyCommandItem
        Dim MyCommandItem3 As New MyCommandItem

        ' Count 4 matches ReDim Item(3), whose upper bound of 3 gives slots 0 to 3. The -1 set
        ' below means nothing is selected yet.
        InitializeNetshWINSServerShowNameData.Count = 4
        ReDim InitializeNetshWINSServerShowNameData.Item(3)
        InitializeNetshWINSServerShowNameData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshWINSServerShowNameData.IsEndOfBranch = True
        InitializeNetshWINSServerShowNameData.CurrentlySelectedItemIndex = -1
        InitializeNetshWINSServerShowNameData.ParentName = "Netsh WINS Server Show Name"

        MyCommandItem1.Index = 0
        MyCommandItem1.DisplayName = "Record Name"
        MyCommandItem1.Switch = "name="
        MyCommandItem1.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem1.ConcatenateTextValueToPrevText = True
        MyCommandItem1.AutoQuote = True
        ' Record Name is the only required item. End Char and Scope Name stay optional.
        MyCommandItem1.IsRequired = True
        MyCommandItem1.SyntaxPosition = 6
        InitializeNetshWINSServerShowNameData.Item(0) = MyCommandItem1

        ' End Char takes free text like the other two items, and no combo choices are defined for
        ' it.
        MyCommandItem2.Index = 1
        MyCommandItem2.DisplayName = "End Char"
        MyCommandItem2.Switch = "endchar="
        MyCommandItem2.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem2.AutoQuote = True
        MyCommandItem2.ConcatenateTextValueToPrevText = True
        MyCommandItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem2.SyntaxPosition = 7
        InitializeNetshWINSServerShowNameData.Item(1) = MyCommandItem2

        MyCommandItem3.Index = 2
        MyCommandItem3.DisplayName = "Scope Name"
        MyCommandItem3.Switch = "scope="
        MyCommandItem3.InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem3.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem3.ConcatenateTextValueToPrevText = True
        MyCommandItem3.AutoQuote = True
        MyCommandItem3.SyntaxPosition = 8
        InitializeNetshWINSServerShowNameData.Item(2) = MyCommandItem3

        ' The help item is declared late but still fills the last slot, 3. It uses the help
        ' background color and the double-click flag instead of an input control.
        Dim MyCommandItem4 As New MyCommandItem
        MyCommandItem4.Index = 3
        MyCommandItem4.DisplayName = "Help"
        MyCommandItem4.Switch = "/?"
        MyCommandItem4.ExecuteOnDBLClick = True
        MyCommandItem4.PermanentBgColor = globalHelpItemBackgroundColoR_
        MyCommandItem4.IsHelpItem = True
        MyCommandItem4.SyntaxPosition = 9
        InitializeNetshWINSServerShowNameData.Item(3) = MyCommandItem4
    End Function
End Module
