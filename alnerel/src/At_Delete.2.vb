''' <summary>
''' Builds the end-of-branch collection for deleting schedules, where only the selected item's data
''' is taken. It holds a computer name, an entry id, then the /delete and /yes switches. Positions
''' come from the shared globalNextSyntaxPosition_, so the values depend on what earlier
''' initializers left there, and each call advances it.
''' </summary>
Module At_Delete
    Public Function InitializeAtDeleteData() As MyCommandItemCollection

        Dim myCommandItemCollection_ As New MyCommandItemCollection
        ReDim myCommandItemCollection_.Item(MAX_ITEMS)

        myCommandItemCollection_.ExtractDataOfSelectedItemOnly = True
        myCommandItemCollection_.IsEndOfBranch = True
        myCommandItemCollection_.CurrentlySelectedItemIndex = -1

        Dim objCommandItem As New MyCommandItem
        Dim index As Int32 = -1

        ' If the global is G on entry, computer name and entry_id get G, /delete gets G+1 and /yes
        ' gets G+2. The function returns with the global raised by 3.
        globalNextSyntaxPosition_ += 1
        ' The same objCommandItem is reused from entry_id on, so AutoQuote set there is still set
        ' when /delete and /yes are copied from it.
        With objCommandItem
            index += 1
            .Index = index
            .DisplayName = "\\computername"
            .Switch = ""
            .SharedValuesGroupIndex = 49
            .InputControlType = ControlType.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = globalNextSyntaxPosition_
            ' There is no ReDim before this line because slot 0 already exists from the MAX_ITEMS
            ' sizing.
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        objCommandItem = New MyCommandItem
        With objCommandItem
            index += 1
            .Index = index
            .DisplayName = "entry_id"
            .Switch = ""
            .InputControlType = ControlType.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = globalNextSyntaxPosition_
            ' With index 1, this trims the MAX_ITEMS array to two slots. Later entries then grow
            ' it by one slot each.
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        With objCommandItem
            index += 1
            globalNextSyntaxPosition_ += 1
            .Index = index
            .DisplayName = "/delete"
            .Switch = "/delete"
            .InputControlType = ControlType.TextBox
            .PermanentBgColor = Color.Gold
            .SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        With objCommandItem
            index += 1
            globalNextSyntaxPosition_ += 1
            .Index = index
            .DisplayName = "/yes"
            .Switch = "/yes"
            .InputControlType = ControlType.TextBox
            .PermanentBgColor = Color.Gold
            .SyntaxPosition = globalNextSyntaxPosition_
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        ' The index ends at 3, so Count is 4, the same as the array length.
        myCommandItemCollection_.Count = index + 1

        Return myCommandItemCollection_

    End Function
End Module
