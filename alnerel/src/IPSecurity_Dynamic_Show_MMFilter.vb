' Builds the fixed list of eight input items for the "Netsh IPSecurity Dynamic Show MMFilter"
' entry and returns it as a MyCommandItemCollection. The function name acts as the implicit return
' variable, so every setting made inside the outer With block is what the caller receives. Each
' item is filled in a fresh MyCommandItem and then stored at the array slot equal to its Index,
' ending with a help item. The only outside values it reads are the shared colour values and the
' shared yes/no choice list.
Option Strict On
Option Explicit On


Module IPSecurity_Dynamic_Show_MMFilter

    Public Function InitializeNetshIPSecurityDynamicShowMMFilterData() As MyCommandItemCollection

        With InitializeNetshIPSecurityDynamicShowMMFilterData
            ' Count must be set before the ReDim, because the ReDim sizes Item from it: a Count of
            ' 8 gives slots 0 through 7, one for each item assigned below.
            .Count = 8
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the valid slots 0 to 7, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Show MMFilter"

            Dim tempItem As MyCommandItem

            ' A new MyCommandItem is created before each item so that fields set for one item do
            ' not carry over to the next.
            tempItem = New MyCommandItem
            With tempItem '0
                .Index = 0
                .DisplayName = "Name"
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' ReDim to upper bound 0 gives a one-entry choice list, and Count is set to match.
                ' The single choice shows "All" and supplies "all". Unlike the items after it,
                ' this item sets no Switch of its own.
                ReDim .ComboBoxItems.Item(0)
                .ComboBoxItems.Count = 1
                .ComboBoxItems.Item(0).DisplayName = "All"
                .ComboBoxItems.Item(0).Switch = "all"
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = tempItem

            tempItem = New MyCommandItem
            With tempItem '1
                .Index = 1
                .DisplayName = "Type"
                .Switch = "type="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Upper bound 1 gives two slots, which matches the Count of 2 set on the next
                ' line.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Generic"
                .ComboBoxItems.Item(0).Switch = "generic"
                .ComboBoxItems.Item(1).DisplayName = "Specific"
                .ComboBoxItems.Item(1).Switch = "specific"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' SyntaxPosition runs from 7 through 13 across items 0 to 6, in the same order as
                ' their array slots.
                .SyntaxPosition = 8
            End With
            .Item(1) = tempItem

            tempItem = New MyCommandItem
            With tempItem '2
                .Index = 2
                .DisplayName = "Source Address"
                .Switch = "srcaddr="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(2) = tempItem

            tempItem = New MyCommandItem
            With tempItem '3
                .Index = 3
                .DisplayName = "Destination Address"
                .Switch = "dstaddr="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(3) = tempItem

            tempItem = New MyCommandItem
            With tempItem '4
                .Index = 4
                .DisplayName = "Source Mask"
                .Switch = "srcmask="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            .Item(4) = tempItem

            tempItem = New MyCommandItem
            With tempItem '5
                .Index = 5
                .DisplayName = "Destination Mask"
                .Switch = "dstmask="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 12
            End With
            .Item(5) = tempItem

            tempItem = New MyCommandItem
            With tempItem '6
                .Index = 6
                .DisplayName = "Resolve DNS"
                .Switch = "resolvedns="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Instead of building its own list, this item takes its choices from the shared
                ' yesNoCombO_ list.
                .ComboBoxItems = yesNoCombO_
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 13
            End With
            .Item(6) = tempItem

            tempItem = New MyCommandItem
            ' The help item sets no input control type and no AutoQuote. Its SyntaxPosition of 15
            ' places it after 13, the highest position among the other items.
            With tempItem '7
                .Index = 7
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 15
            End With
            .Item(7) = tempItem
        End With


    End Function


End Module
