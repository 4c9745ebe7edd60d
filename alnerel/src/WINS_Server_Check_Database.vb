''' <summary>
''' Builds the leaf option list for checking the WINS database. It holds two combo-box options,
''' Check Replicas sent as "all=" and Force sent as "force=", plus a help item. Their
''' SyntaxPositions run 6, 7 and 8 in array order.
''' </summary>
Module WINS_Server_Check_Database
    Public Function InitializeNetshWINSServerCheckDatabaseData() As MyCommandItemCollection
        With InitializeNetshWINSServerCheckDatabaseData
            ' Count 3 matches the three slots from ReDim .Item(2), indexes 0 to 2, each matched by
            ' the item's Index.
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Check Database"

            Dim i As New MyCommandItem

            i.Index = 0
            i.DisplayName = "Check Replicas"
            i.Switch = "all="
            i.InputControlType = InputControlTypeEnum.TextAndComboBox
            i.AutoQuote = True
            ' The first entry, All, has value "1" and the default comes second with "0", so list
            ' position and value run in opposite directions. Picking index 0 sends "1".
            i.ComboBoxItems.Count = 2
            ReDim i.ComboBoxItems.Item(1)
            i.ComboBoxItems.Item(0).DisplayName = "All"
            i.ComboBoxItems.Item(0).Switch = "1"

            i.ComboBoxItems.Item(1).DisplayName = "With expired verification intervals (Default)"
            i.ComboBoxItems.Item(1).Switch = "0"
            i.ConcatenateTextValueToPrevText = True
            i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            i.SyntaxPosition = 6

            .Item(0) = i

            Dim ii As New MyCommandItem


            ii.Index = 1
            ii.DisplayName = "Force"
            ii.Switch = "force="
            ii.InputControlType = InputControlTypeEnum.TextAndComboBox
            ii.AutoQuote = True
            ' Force uses the same reversed layout as the replicas item: Overide sends "1" and the
            ' default sends "0".
            ii.ComboBoxItems.Count = 2
            ReDim ii.ComboBoxItems.Item(1)
            ii.ComboBoxItems.Item(0).DisplayName = "Overide"
            ii.ComboBoxItems.Item(0).Switch = "1"

            ii.ComboBoxItems.Item(1).DisplayName = "Otherwise (Default)"
            ii.ComboBoxItems.Item(1).Switch = "0"
            ii.ConcatenateTextValueToPrevText = True
            ii.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ii.SyntaxPosition = 7
            .Item(1) = ii

            Dim jj As New MyCommandItem

            jj.Index = 2
            jj.DisplayName = "Help"
            jj.Switch = "/?"
            ' Help runs on double-click and is the only item here marked IsHelpItem.
            jj.ExecuteOnDBLClick = True
            jj.PermanentBgColor = globalHelpItemBackgroundColoR_
            jj.IsHelpItem = True
            jj.SyntaxPosition = 8
            .Item(2) = jj

        End With
    End Function
End Module
