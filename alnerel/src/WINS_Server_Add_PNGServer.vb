''' <summary>
''' Builds the Add PNGServer input list, laid out the same as Add PGServer. The required servers
''' field sits at slot 0, position 6, and help at slot 1, position 7. Count 2 matches the ReDim
''' upper bound of 1.
''' </summary>
Module WINS_Server_Add_PNGServer
    Public Function InitializeNetshWINSServerAddPNGServerData() As MyCommandItemCollection
        With InitializeNetshWINSServerAddPNGServerData
            ' Two slots: the required server list at position 6 and help at 7.
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Add PNGServer"

            Dim ii As New MyCommandItem

            ii.Index = 0
            ii.DisplayName = "Servers"
            ' No AutoQuote is set for this field either, so the value is concatenated to
            ' "servers=" without quoting.
            ii.Switch = "servers="
            ' Shares group 50 with the partner server field and the PG server list.
            ii.SharedValuesGroupIndex = 50
            ii.InputControlType = InputControlTypeEnum.TextBox
            ii.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ii.ConcatenateTextValueToPrevText = True
            ii.IsRequired = True
            ii.SyntaxPosition = 6
            .Item(0) = ii

            Dim jj As New MyCommandItem

            jj.Index = 1
            jj.DisplayName = "Help"
            jj.Switch = "/?"
            jj.ExecuteOnDBLClick = True
            jj.PermanentBgColor = globalHelpItemBackgroundColoR_
            jj.IsHelpItem = True
            ' Help takes the next position after the single data field.
            jj.SyntaxPosition = 7
            .Item(1) = jj


        End With
    End Function
End Module
