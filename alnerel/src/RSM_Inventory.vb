' Builds the command table for the inventory command: two required library identifiers that
' exclude each other, an action picked from five fixed choices, and a help entry. Each item gets
' an index counting up from 0 and a syntax position counting up from 3. Each item is appended by
' growing the collection's array by one, and Count is set at the end. The group colours are read
' while the table is built, so they must be assigned before this runs.
Option Strict Off
Option Explicit On

Friend Module RSM_Inventory
    
    ''' <summary>
    ''' Builds a new collection on each call, so changes made to a returned table do not affect
    ''' later calls.
    ''' </summary>
    Public Function InitializeRSMInventoryData() As MyCommandItemCollection

        Dim i_MyCommandItem As MyCommandItem
        Dim o_MyCommandItemCollection As New MyCommandItemCollection
        Dim itemIdx, sytaxPosition As Integer

        ' -1 marks that no item is selected yet.
        With o_MyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        ' Both counters are raised before first use. Items get indexes 0 to 3 and syntax positions
        ' 3 to 6, which do not depend on globalNextSyntaxPosition_.
        itemIdx = -1
        sytaxPosition = 2

        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Library ID (Friendly Name)"
            .Switch = "/lf"
            ' The friendly-name item names the GUID switch here, and the GUID item names this
            ' switch back, so the two form a pair even though both are marked required.
            .ExclusiveList = "/lg-"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ' Grows the array by exactly one each time, keeping the items added before.
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With

        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Library ID (GUID)"
            .ExclusiveList = "/lf-"
            .Switch = "/lg"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        i_MyCommandItem = Functions.InitializeMyCommandItem()
        With i_MyCommandItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Action"
            .Switch = "/a"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ' ReDim to upper bound 4 makes five slots, 0 to 4, which matches Count 5. Filling the
            ' slots directly leaves the shared drop-down counter in Declarations untouched.
            ReDim .ComboBoxItems.Item(4)
            .ComboBoxItems.Count = 5
            .ComboBoxItems.Item(0).DisplayName = "Perform full on-media inventory."
            .ComboBoxItems.Item(0).Switch = "full"
            .ComboBoxItems.Item(1).DisplayName = "Perform bar code/differential inventory."
            .ComboBoxItems.Item(1).Switch = "fast"
            .ComboBoxItems.Item(2).DisplayName = "Use Inventory method specified in the library object."
            .ComboBoxItems.Item(2).Switch = "default"
            .ComboBoxItems.Item(3).DisplayName = "No inventory."
            .ComboBoxItems.Item(3).Switch = "none"
            .ComboBoxItems.Item(4).DisplayName = "Stop current inventory in specified library."
            .ComboBoxItems.Item(4).Switch = "stop"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = i_MyCommandItem
        End With


        Dim helpItem As MyCommandItem
        ' The help entry takes the last syntax position, 6, uses the help colour, and is marked to
        ' run on double-click rather than take a value.
        With helpItem
            itemIdx = itemIdx + 1
            sytaxPosition = sytaxPosition + 1
            .Index = itemIdx
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = sytaxPosition
            ReDim Preserve o_MyCommandItemCollection.Item(itemIdx)
            o_MyCommandItemCollection.Item(itemIdx) = helpItem
        End With


        ' itemIdx ends at 3, so Count is 4, matching the array length.
        o_MyCommandItemCollection.Count = itemIdx + 1

        InitializeRSMInventoryData = o_MyCommandItemCollection

    End Function

End Module
