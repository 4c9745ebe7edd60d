''' <summary>
''' Builds the Add Partner input list, in slot order: a required server address, an optional NetBIOS
''' name, a partner type chosen from a three-entry combo list, and help, at positions 6 to 9. The
''' function fills its own return value through a With block and places each item in the slot that
''' matches its Index. Adding or removing an item means keeping Count, the ReDim bound, the Index
''' values and the SyntaxPosition sequence in step.
''' </summary>
Module WINS_Server_Add_Partner
    Public Function InitializeNetshWINSServerAddPartnerData() As MyCommandItemCollection
        With InitializeNetshWINSServerAddPartnerData
            ' Four slots, upper bound 3. Only the server field is required.
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside slots 0 to 3, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Add Partner"

            Dim ii As New MyCommandItem

            ii.Index = 0
            ii.DisplayName = "Server IP"
            ii.Switch = "server="
            ' Group index 50 is also set on the Servers fields of Add PGServer and Add PNGServer.
            ' Changing it here separates this field from those.
            ii.SharedValuesGroupIndex = 50
            ii.InputControlType = InputControlTypeEnum.TextBox
            ii.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ii.ConcatenateTextValueToPrevText = True
            ii.AutoQuote = True
            ii.IsRequired = True
            ii.SyntaxPosition = 6
            .Item(0) = ii

            Dim jj As New MyCommandItem

            jj.Index = 1
            jj.DisplayName = "NetBIOS"
            ' Not marked IsRequired, so this field may be left empty, unlike the server field
            ' above.
            jj.Switch = "netbios="
            jj.InputControlType = InputControlTypeEnum.TextBox
            jj.AutoQuote = True
            jj.ConcatenateTextValueToPrevText = True
            jj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            jj.SyntaxPosition = 7
            .Item(1) = jj

            Dim oo As New MyCommandItem

            oo.Index = 2
            oo.DisplayName = "Partner Type"
            oo.Switch = "type="
            oo.InputControlType = InputControlTypeEnum.TextAndComboBox
            oo.AutoQuote = True
            ' Count 3 goes with ReDim bound 2. Here each switch string equals its index (0, 1, 2),
            ' unlike the Node list of Add Name.
            oo.ComboBoxItems.Count = 3
            ReDim oo.ComboBoxItems.item(2)
            oo.ComboBoxItems.item(0).DisplayName = "Pull"
            oo.ComboBoxItems.item(0).Switch = "0"

            oo.ComboBoxItems.item(1).DisplayName = "Push"
            oo.ComboBoxItems.item(1).Switch = "1"

            ' The default is the last entry, index 2 with switch "2". Nothing here preselects it.
            oo.ComboBoxItems.item(2).DisplayName = "Both (Default)"
            oo.ComboBoxItems.item(2).Switch = "2"
            oo.ConcatenateTextValueToPrevText = True
            oo.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The type list takes position 8, between the NetBIOS field at 7 and help at 9.
            oo.SyntaxPosition = 8
            .Item(2) = oo

            Dim kk As New MyCommandItem

            kk.Index = 3
            kk.DisplayName = "Help"
            kk.Switch = "/?"
            kk.ExecuteOnDBLClick = True
            kk.PermanentBgColor = globalHelpItemBackgroundColoR_
            kk.IsHelpItem = True
            kk.SyntaxPosition = 9
            .Item(3) = kk

        End With
    End Function
End Module
