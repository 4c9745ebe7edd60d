''' <summary>
''' Builds the leaf parameter list for group database statistics: two required, auto-quoted text
''' fields for an identity and a group, then Help. It raises globalNextSyntaxPosition_ once to get a
''' base and never writes to it again. The local position is incremented before each entry, so all
''' three entries sit past that base.
''' </summary>
Module P2P_Group_Database_Show_Statistics

    Public Function InitializeNetshP2PGroupDatabaseShowStatisticsData() As MyCommandItemCollection
        '------------------- P2P Group Database Show Statistics -----------------------------
        Dim Dat As New MyCommandItemCollection
        Dat.ExtractDataOfSelectedItemOnly = False
        Dat.IsEndOfBranch = True
        Dat.CurrentlySelectedItemIndex = -1

        Dim i As Integer = -1
        Dim x As New MyCommandItem
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' Traced from the group database menu with the counter at G: this list is entered with
        ' G+2, the base becomes G+3, the two fields get G+4 and G+5, and Help gets G+6.
        Dim SyntaxPosition As Integer = globalNextSyntaxPosition_

        x = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        x.Index = i
        x.DisplayName = "Identity (P2P ID)"
        ' Neither field sets a Switch; the two fields differ only in display name and
        ' SharedValuesGroupIndex.
        x.SharedValuesGroupIndex = 45
        x.InputControlType = InputControlTypeEnum.TextBox
        x.IsRequired = True
        x.AutoQuote = True
        x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        x.SyntaxPosition = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i) = x

        x = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        x.Index = i
        x.DisplayName = "Group (P2P ID)"
        x.SharedValuesGroupIndex = 46
        x.InputControlType = InputControlTypeEnum.TextBox
        x.IsRequired = True
        x.AutoQuote = True
        x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        x.SyntaxPosition = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i) = x

        Dim help As MyCommandItem
        help = New MyCommandItem
        i = i + 1
        ' Help takes the position after the group field and, like the other Help entries, is built
        ' with New rather than InitializeMyCommandItem.
        SyntaxPosition = SyntaxPosition + 1
        help.Index = i
        help.DisplayName = "Help"
        help.Switch = "?"
        help.ExecuteOnDBLClick = True
        help.PermanentBgColor = globalHelpItemBackgroundColoR_
        help.IsHelpItem = True
        help.SyntaxPosition = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i) = help

        Dat.Count = i + 1

        Return Dat
        '------------------------------------------------------
    End Function


End Module
