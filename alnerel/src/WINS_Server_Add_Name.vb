''' <summary>
''' Builds the leaf option list for adding a WINS name record, with eight items: name, end
''' character, scope, record type, group, node, IP addresses and help. Text items carry a switch
''' prefix such as "name=", and three items also offer fixed choices through a combo box.
''' SyntaxPosition climbs from 6 to 13 across the items, one step per item in array order.
''' </summary>
Module WINS_Server_Add_Name
    Public Function InitializeNetshWINSServerAddNameData() As MyCommandItemCollection
        With InitializeNetshWINSServerAddNameData
            ' Count 8 pairs with ReDim .Item(7), upper bound 7, so adding an option means raising
            ' both and giving it the next Index.
            .Count = 8
            ReDim .Item(7)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Add Name"

            ' Each option is built in its own variable and then stored into its slot, with Index
            ' set to the same number as that slot.
            Dim ii As New MyCommandItem

            ii.Index = 0
            ii.DisplayName = "Computer Name"
            ii.Switch = "name="
            ii.InputControlType = InputControlTypeEnum.TextBox
            ii.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ii.ConcatenateTextValueToPrevText = True
            ii.AutoQuote = True
            ' Computer Name and the IP item at Index 6 are the only two options marked IsRequired
            ' in this list.
            ii.IsRequired = True
            ii.SyntaxPosition = 6
            .Item(0) = ii


            Dim jj As New MyCommandItem

            jj.Index = 1
            jj.DisplayName = "End Char"
            jj.Switch = "endchar="
            jj.InputControlType = InputControlTypeEnum.TextBox
            jj.AutoQuote = True
            jj.ConcatenateTextValueToPrevText = True
            jj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            jj.SyntaxPosition = 7
            .Item(1) = jj


            Dim kk As New MyCommandItem

            kk.Index = 2
            kk.DisplayName = "Scope Name"
            kk.Switch = "scope="
            kk.InputControlType = InputControlTypeEnum.TextBox
            kk.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            kk.ConcatenateTextValueToPrevText = True
            kk.AutoQuote = True
            kk.SyntaxPosition = 8
            .Item(2) = kk

            Dim oo As New MyCommandItem

            oo.Index = 3
            oo.DisplayName = "Record Type"
            oo.Switch = "rectype="
            oo.InputControlType = InputControlTypeEnum.TextAndComboBox
            oo.AutoQuote = True
            ' A combo entry's DisplayName is what the user sees and Switch holds the value sent,
            ' so Static gives "0" and Dynamic gives "1".
            oo.ComboBoxItems.Count = 2
            ReDim oo.ComboBoxItems.item(1)
            oo.ComboBoxItems.item(0).DisplayName = "Static (Default)"
            oo.ComboBoxItems.item(0).Switch = "0"

            oo.ComboBoxItems.item(1).DisplayName = "Dynamic"
            oo.ComboBoxItems.item(1).Switch = "1"
            oo.ConcatenateTextValueToPrevText = True
            oo.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oo.SyntaxPosition = 9
            .Item(3) = oo

            Dim pp As New MyCommandItem


            pp.Index = 4
            pp.DisplayName = "Group"
            pp.Switch = "group="
            ' Unlike the record type item, Group leaves AutoQuote unset, and its five choices map
            ' in order to values 0 through 4, so Domain Name sends "4".
            pp.InputControlType = InputControlTypeEnum.TextAndComboBox
            pp.ComboBoxItems.Count = 5
            ReDim pp.ComboBoxItems.item(4)
            pp.ComboBoxItems.item(0).DisplayName = "Unique (Default)"
            pp.ComboBoxItems.item(0).Switch = "0"


            pp.ComboBoxItems.item(1).DisplayName = "Group"
            pp.ComboBoxItems.item(1).Switch = "1"

            pp.ComboBoxItems.item(2).DisplayName = "Internet"
            pp.ComboBoxItems.item(2).Switch = "2"

            pp.ComboBoxItems.item(3).DisplayName = "Multihomed"
            pp.ComboBoxItems.item(3).Switch = "3"

            pp.ComboBoxItems.item(4).DisplayName = "Domain Name"
            pp.ComboBoxItems.item(4).Switch = "4"
            pp.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            pp.ConcatenateTextValueToPrevText = True
            pp.SyntaxPosition = 10
            .Item(4) = pp

            Dim qq As New MyCommandItem

            qq.Index = 5
            qq.DisplayName = "Node"
            qq.Switch = "node="
            qq.InputControlType = InputControlTypeEnum.TextAndComboBox
            qq.ComboBoxItems.Count = 3
            ReDim qq.ComboBoxItems.item(2)
            qq.ComboBoxItems.item(0).DisplayName = "B Node"
            qq.ComboBoxItems.item(0).Switch = "0"

            qq.ComboBoxItems.item(1).DisplayName = "P Node (Default)"
            qq.ComboBoxItems.item(1).Switch = "1"


            ' Node values are not sequential: the third entry, H Node, sends "3", and no entry
            ' sends "2", so list position and value differ here.
            qq.ComboBoxItems.item(2).DisplayName = "H Node"
            qq.ComboBoxItems.item(2).Switch = "3"
            qq.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            qq.ConcatenateTextValueToPrevText = True
            qq.SyntaxPosition = 11
            .Item(5) = qq

            Dim ss As New MyCommandItem

            ss.Index = 6
            ss.DisplayName = "Name Record IP(s)"
            ss.Switch = "ip="
            ss.InputControlType = InputControlTypeEnum.TextBox
            ' Like the other text items it sets ConcatenateTextValueToPrevText, but it leaves
            ' AutoQuote unset.
            ss.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ss.ConcatenateTextValueToPrevText = True
            ss.IsRequired = True
            ss.SyntaxPosition = 12
            .Item(6) = ss

            Dim mm As New MyCommandItem

            mm.Index = 7
            mm.DisplayName = "Help"
            mm.Switch = "/?"
            ' Help is the only item here using the help background colour and IsHelpItem, and it
            ' runs on double-click.
            mm.ExecuteOnDBLClick = True
            mm.PermanentBgColor = globalHelpItemBackgroundColoR_
            mm.IsHelpItem = True
            mm.SyntaxPosition = 13
            .Item(7) = mm

        End With
    End Function
End Module
