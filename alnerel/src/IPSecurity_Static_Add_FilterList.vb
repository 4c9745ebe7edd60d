Option Explicit On
Friend Module IPSecurity_Static_Add_FilterList

    ''' <summary>
    ''' Builds the options for "netsh ipsec static add filterlist": Name is required, Description is
    ''' optional and Help comes last. Count 3 and the upper bound of 2 must agree, and Indexes 0 to
    ''' 2 must each fill one slot.
    ''' </summary>
    Public Function InitializeNetshIPSecurityStaticAddFilterListData() As MyCommandItemCollection

        InitializeNetshIPSecurityStaticAddFilterListData.Count = 3
        ' The ReDim bound is Count - 1, so Count 3 gives an upper bound of 2 and slots 0 to 2.
        ' Raising Count to 4 would widen this to 0 to 3 with no edit to this line.
        ReDim InitializeNetshIPSecurityStaticAddFilterListData.Item(InitializeNetshIPSecurityStaticAddFilterListData.Count - 1)
        InitializeNetshIPSecurityStaticAddFilterListData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshIPSecurityStaticAddFilterListData.IsEndOfBranch = True
        ' Slots start at 0, so -1 matches none of the three options.
        InitializeNetshIPSecurityStaticAddFilterListData.CurrentlySelectedItemIndex = -1
        InitializeNetshIPSecurityStaticAddFilterListData.ParentName = "Netsh IPSecurity Static Add FilterList"

        Dim tmpCmdItem_Name As MyCommandItem
        With tmpCmdItem_Name
            .Index = 0
            .DisplayName = "Name"           'displayName
            .Switch = "name="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Name is the only option marked required. Description and Help never set IsRequired,
            ' so it keeps its default there.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Name at 7 comes before Description at 8, so name= is placed ahead of description= in
            ' the command.
            .SyntaxPosition = 7
        End With
        InitializeNetshIPSecurityStaticAddFilterListData.Item(tmpCmdItem_Name.Index) = tmpCmdItem_Name


        Dim tmpCmdItem_Connectiontype As MyCommandItem
        With tmpCmdItem_Connectiontype
            .Index = 1
            .DisplayName = "Description"           'displayName
            .Switch = "description="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        InitializeNetshIPSecurityStaticAddFilterListData.Item(tmpCmdItem_Connectiontype.Index) = tmpCmdItem_Connectiontype


        ' Help sets no InputControlType, AutoQuote or ConcatenateTextValueToPrevText, so those
        ' fields keep their defaults.
        Dim tmpCmdItem_Help As MyCommandItem
        With tmpCmdItem_Help
            .Index = 2
            .DisplayName = "Help"           'displayName
            ' This menu's help switch is "?" without the slash that the filter menu's help item
            ' uses.
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help takes position 9, right after Description at 8.
            .SyntaxPosition = 9
        End With
        ' This fills the last slot, 2. With Indexes 0, 1 and 2 each used once, no slot stays at
        ' its default.
        InitializeNetshIPSecurityStaticAddFilterListData.Item(tmpCmdItem_Help.Index) = tmpCmdItem_Help

    End Function

End Module
