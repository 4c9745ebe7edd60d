''' <summary>
''' Builds a two-entry leaf collection: a required, auto-quoted name text box and then a help entry.
''' Each entry is appended by growing the Item array with ReDim Preserve, and the collection is
''' returned with Count 2. It is marked as an end of branch, with extraction of selected-item data
''' turned off.
''' </summary>
Module Netsh_DHCP_MScope

    Public Function InitializeNetshDHCPMScopeData() As MyCommandItemCollection
        Dim selfItemCollectioN_ As New MyCommandItemCollection, itemIndex_ As Integer, syntaxPosition_ As Integer
        Dim hitem10O As MyCommandItem, hitem12O As MyCommandItem


        With selfItemCollectioN_

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            hitem10O = Nothing

            itemIndex_ = -1
            ' The value starts at 3 and is bumped before each entry, so the name gets position 4
            ' and help gets 5.
            syntaxPosition_ = 3

            hitem10O = InitializeMyCommandItem()
            itemIndex_ = itemIndex_ + 1
            syntaxPosition_ = syntaxPosition_ + 1
            With hitem10O
                .Index = itemIndex_
                .DisplayName = "Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = syntaxPosition_
            End With
            ReDim Preserve .Item(itemIndex_)
            .Item(itemIndex_) = hitem10O

            hitem12O = Nothing
            itemIndex_ = itemIndex_ + 1
            syntaxPosition_ = syntaxPosition_ + 1
            hitem12O.Index = itemIndex_
            hitem12O.DisplayName = "Help"
            hitem12O.Switch = "?"
            hitem12O.ExecuteOnDBLClick = True
            hitem12O.PermanentBgColor = globalHelpItemBackgroundColoR_
            hitem12O.IsHelpItem = True
            hitem12O.SyntaxPosition = syntaxPosition_
            ReDim Preserve .Item(itemIndex_)
            .Item(itemIndex_) = hitem12O
            ' itemIndex_ ends at 1 after the two entries, so Count becomes 2.
            .Count = itemIndex_ + 1

        End With

        '//Termination
        Return selfItemCollectioN_
    End Function


End Module
