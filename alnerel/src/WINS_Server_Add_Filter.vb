''' <summary>
''' Builds the input list for the Add Filter command: a required ID, a required description, and a
''' help entry. The function fills its own return value through a With block. It sets the list-level
''' flags first, then places each item in the slot that matches its Index. Both data fields set
''' ConcatenateTextValueToPrevText, so each value is joined to its "id=" or "desc=" switch, and
''' AutoQuote flags it for quoting.
''' </summary>
Module WINS_Server_Add_Filter
    Public Function InitializeNetshWINSServerAddFilterData() As MyCommandItemCollection
        With InitializeNetshWINSServerAddFilterData
            ' Three slots, upper bound 2. Both data fields are required, and
            ' ExtractDataOfSelectedItemOnly is False here, unlike the subcommand lists where one
            ' choice is picked.
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the slot range 0 to 2, so no item is marked as selected when the
            ' list is built.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Add Filter"

            Dim ii As New MyCommandItem

            ii.Index = 0
            ii.DisplayName = "ID"
            ii.Switch = "id="
            ii.InputControlType = InputControlTypeEnum.TextBox
            ii.AutoQuote = True
            ii.IsRequired = True
            ii.ConcatenateTextValueToPrevText = True
            ii.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ii.SyntaxPosition = 6

            ' The slot number must match the Index set above, or lookups by Index and by slot will
            ' disagree.
            .Item(0) = ii

            Dim jj As New MyCommandItem

            jj.Index = 1
            jj.DisplayName = "Description"
            jj.Switch = "desc="
            jj.AutoQuote = True
            jj.IsRequired = True
            jj.InputControlType = InputControlTypeEnum.TextBox
            jj.ConcatenateTextValueToPrevText = True
            jj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            jj.SyntaxPosition = 7

            .Item(1) = jj

            Dim kk As New MyCommandItem

            kk.Index = 2
            kk.DisplayName = "Help"
            kk.Switch = "/?"
            kk.ExecuteOnDBLClick = True
            kk.PermanentBgColor = globalHelpItemBackgroundColoR_
            kk.IsHelpItem = True
            ' Help shares position 7 with Description rather than taking its own.
            kk.SyntaxPosition = 7

            .Item(2) = kk
        End With
    End Function
End Module
