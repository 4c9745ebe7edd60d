' Builds the fixed command item collection for a GPO-fix command: a target combo box, an
' ignore-schema check box and a help entry. Each entry carries a syntax position that sets its
' order independently of its array slot.
Option Strict On

Module DCGPOFix

    Public Function InitializeDCGPOFixData() As MyCommandItemCollection
        Dim commandItems As New MyCommandItemCollection
        Dim item As New MyCommandItem

        ' The collection has a fixed size, so Count and the array bound are set together up front,
        ' with upper bound Count - 1 = 2.
        commandItems.Count = 3
        ReDim commandItems.Item(commandItems.Count - 1)
        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        ' -1 lies outside the valid range 0..2, so at the start it refers to no item.
        commandItems.CurrentlySelectedItemIndex = -1

        '/target:(Domain | DC | BOTH)
        item = Functions.InitializeMyCommandItem
        With item
            .Index = 0
            .DisplayName = "Target GPO"
            .Switch = "/target:"
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Upper bound 2 gives the three slots that Count = 3 then describes. Each choice shows
            ' a readable name but carries the short token Domain, DC or BOTH as its switch value.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "Domain"
            .ComboBoxItems.Item(0).Switch = "Domain"
            .ComboBoxItems.Item(1).DisplayName = "Domain Controllers"
            .ComboBoxItems.Item(1).Switch = "DC"
            .ComboBoxItems.Item(2).DisplayName = "Domain and Domain Controllers"
            .ComboBoxItems.Item(2).Switch = "BOTH"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Syntax positions 3, 2 and 4 are not in array order. This item sits at index 0 but is
            ' ordered after /ignoreschema at position 2, and help at 4 comes last.
            .SyntaxPosition = 3
        End With
        commandItems.Item(0) = item

        '/ignoreschema
        item = Functions.InitializeMyCommandItem
        With item
            .Index = 1
            .DisplayName = "Ignore Schema Version"
            .Switch = "/ignoreschema"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 2
        End With
        commandItems.Item(1) = item

        '/?
        Dim helpItem As New MyCommandItem
        With helpItem
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 4
        End With
        commandItems.Item(2) = helpItem

        Return commandItems
    End Function

End Module
