''' <summary>
''' Builds the Add PGServer input list: one required servers field at slot 0 and a help entry at
''' slot 1, placed by their Index values. Count 2 matches the ReDim upper bound of 1.
''' </summary>
Module WINS_Server_Add_PGServer
    Public Function InitializeNetshWINSServerAddPGServerData() As MyCommandItemCollection
        With InitializeNetshWINSServerAddPGServerData
            ' Two slots: the required server list at position 6 and help at 7.
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Add PGServer"

            Dim ii As New MyCommandItem

            ii.Index = 0
            ii.DisplayName = "Servers"
            ' AutoQuote is not set here, so the server list is joined to "servers=" without the
            ' quoting flag that the Server IP field in Add Partner carries.
            ii.Switch = "servers="
            ' Shares group 50 with the partner server field and the PNG server list.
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
