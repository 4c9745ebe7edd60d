''' <summary>
''' Builds the argument list for a printer publishing form: two required, auto-quoted text entries
''' with no switch (a server or UNC printer name, and a container path in Active Directory Domain
''' Services), followed by a help entry. It grows the array one entry at a time and continues syntax
''' positions from the shared globalNextSyntaxPosition_, as the other printer forms do.
''' </summary>
Module PublishPrinter
    Public Function InitializePublishPrinterData() As MyCommandItemCollection

        Dim RetVal As New MyCommandItemCollection
        With RetVal
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim Item As New MyCommandItem

        Dim counter As Integer = -1
        globalNextSyntaxPosition_ += 1
        ' A shared value of 5 becomes 6, which gives the two text entries positions 7 and 8 and
        ' Help position 9.
        Dim syntaxPosition As Integer = globalNextSyntaxPosition_

        ' 1st item "Server Name and Printer Name"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Server Name / UNC printer name"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item


        ' 2nd item "path to the container"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            ' The display text is joined from two literals and keeps the trailing space of the
            ' second one.
            .DisplayName = "path to the container" & _
                            " in Active Directory Domain Services "
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = Item

        ' the last item 
        Dim HelpItem As MyCommandItem = Nothing
        counter += 1
        syntaxPosition += 1
        With HelpItem
            .Index = counter
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        ' The array ends with three entries, indexes 0 to 2, so Count below becomes 3.
        ReDim Preserve RetVal.Item(counter)
        RetVal.Item(counter) = HelpItem

        ' make the item collection count match the number of entries
        RetVal.Count = counter + 1

        InitializePublishPrinterData = RetVal

    End Function

End Module
