Module DHCP_V4_Set_DetectConflictRetry

    ''' <summary>
    ''' Builds the fields for the conflict-detection retry setting. Apart from the server, it has a
    ''' single required value and then Help.
    ''' </summary>
    Public Function InitializeNetshDHCPV4SetDetectConflictRetryData() As MyCommandItemCollection
        Dim tmpCommandItemCollection As MyCommandItemCollection = Nothing
        With tmpCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '//there are no other parameters AFTER this command. 
            .CurrentlySelectedItemIndex = -1 'at the moment, nothing is selected.
        End With
        Dim tmpCommandItem As MyCommandItem
        Dim CurrentItemIndex As Integer = -1
        ' Worked numbers: the server bump leaves 8 unused, so retry number gets 9 and Help 10.
        Dim syntaxPosition As Integer = 7

        '----------------------------------------------
        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "target server"
            .SharedValuesGroupIndex = 9 'the target server shares the tag from any other target server.
            .InputControlType = InputControlTypeEnum.TextBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Fixed at 4 like every target server field. The counter still advances past it.
            .SyntaxPosition = 4
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With
        '----------------------------------------------
        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "retry number"
            ' A textbox, so the retry count is taken as typed text. Nothing here limits it to a
            ' number.
            .InputControlType = InputControlTypeEnum.TextBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .IsRequired = True 'if this item is "optional and not selected, then as soon as the NEXT required item is selected the values of all items between this one and the last required item will have their values concatenated to the end result string even if they are not selected.
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With
        '----------------------------------------------
        Dim helpItem As MyCommandItem
        ' Help takes the next index and position after the retry number.
        CurrentItemIndex += 1 : syntaxPosition += 1
        With helpItem
            .Index = CurrentItemIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = helpItem
        End With
        '----------------------------------------------
        tmpCommandItemCollection.Count = CurrentItemIndex + 1

        ' Count is the last index plus one: items 0 to 2 give 3.
        Return tmpCommandItemCollection

    End Function
End Module
