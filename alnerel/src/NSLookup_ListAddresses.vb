''' <summary>
''' Builds a four-item collection: a required option picked from three listing switches, a record
''' type chosen from 27 names, a required domain and an optional output file. The array and each
''' combo list are sized once with Count and ReDim, then filled slot by slot, so every Count must
''' equal its array's upper bound plus one.
''' </summary>
Module NSLookup_ListAddresses
    Function InitializeNSLookupListAddressesData() As MyCommandItemCollection
        Dim ReturnCommandItemCollection As MyCommandItemCollection
        ReturnCommandItemCollection = New MyCommandItemCollection
        ' ReDim takes an upper bound, so Item(3) gives the four slots that Count 4 announces;
        ' adding an item means raising both.
        ReturnCommandItemCollection.Count = 4
        ReDim ReturnCommandItemCollection.Item(3)
        ReturnCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ReturnCommandItemCollection.IsEndOfBranch = True 'This is anend of branch.
        ' -1 leaves no item selected when the collection is first shown.
        ReturnCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim Item As MyCommandItem
        Item = New MyCommandItem
        Item.Index = 0
        Item.DisplayName = "Option"
        Item.InputControlType = InputControlTypeEnum.ComboBox
        ' Combo entries are filled in place after this ReDim, with no New per entry; Count 3
        ' matches slots 0 to 2.
        Item.ComboBoxItems.Count = 3
        ReDim Item.ComboBoxItems.Item(2)

        Item.ComboBoxItems.Item(0).DisplayName = "List canonical names and aliases."
        Item.ComboBoxItems.Item(0).Switch = "-a"

        Item.ComboBoxItems.Item(1).DisplayName = "List all records."
        Item.ComboBoxItems.Item(1).Switch = "-d"

        Item.ComboBoxItems.Item(2).DisplayName = "List records of the given type."
        ' The -t entry's display text refers to a type, which the Type item below offers as a
        ' separate choice.
        Item.ComboBoxItems.Item(2).Switch = "-t"

        Item.IsRequired = True
        Item.ForceTextValueColorToSwitchColor = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = 3
        ReturnCommandItemCollection.Item(0) = Item

        ' Item is rebound to a new object before each further entry, so the settings below cannot
        ' touch the item already stored in slot 0.
        Item = New MyCommandItem
        Item.Index = 1
        Item.DisplayName = "Type"
        Item.InputControlType = InputControlTypeEnum.ComboBox
        ' 27 entries occupy slots 0 to 26; adding a record type means raising Count, the ReDim
        ' bound and filling a new slot together.
        Item.ComboBoxItems.Count = 27
        ReDim Item.ComboBoxItems.Item(26)
        ' Each Switch equals its DisplayName, so the record type name shown is the text passed on.
        Item.ComboBoxItems.Item(0).DisplayName = "A"
        Item.ComboBoxItems.Item(0).Switch = "A"

        Item.ComboBoxItems.Item(1).DisplayName = "AAAA"
        Item.ComboBoxItems.Item(1).Switch = "AAAA"

        Item.ComboBoxItems.Item(2).DisplayName = "AFSDB"
        Item.ComboBoxItems.Item(2).Switch = "AFSDB"

        Item.ComboBoxItems.Item(3).DisplayName = "CNAME"
        Item.ComboBoxItems.Item(3).Switch = "CNAME"

        Item.ComboBoxItems.Item(4).DisplayName = "HINFO"
        Item.ComboBoxItems.Item(4).Switch = "HINFO"

        Item.ComboBoxItems.Item(5).DisplayName = "ISDN"
        Item.ComboBoxItems.Item(5).Switch = "ISDN"

        Item.ComboBoxItems.Item(6).DisplayName = "KEY"
        Item.ComboBoxItems.Item(6).Switch = "KEY"

        Item.ComboBoxItems.Item(7).DisplayName = "MB"
        Item.ComboBoxItems.Item(7).Switch = "MB"

        Item.ComboBoxItems.Item(8).DisplayName = "MD"
        Item.ComboBoxItems.Item(8).Switch = "MD"

        Item.ComboBoxItems.Item(9).DisplayName = "MF"
        Item.ComboBoxItems.Item(9).Switch = "MF"

        Item.ComboBoxItems.Item(10).DisplayName = "MG"
        Item.ComboBoxItems.Item(10).Switch = "MG"

        Item.ComboBoxItems.Item(11).DisplayName = "MR"
        Item.ComboBoxItems.Item(11).Switch = "MR"

        Item.ComboBoxItems.Item(12).DisplayName = "MINFO"
        Item.ComboBoxItems.Item(12).Switch = "MINFO"

        Item.ComboBoxItems.Item(13).DisplayName = "MX"
        Item.ComboBoxItems.Item(13).Switch = "MX"

        Item.ComboBoxItems.Item(14).DisplayName = "NS"
        Item.ComboBoxItems.Item(14).Switch = "NS"

        Item.ComboBoxItems.Item(15).DisplayName = "NXT"
        Item.ComboBoxItems.Item(15).Switch = "NXT"

        Item.ComboBoxItems.Item(16).DisplayName = "PTR"
        Item.ComboBoxItems.Item(16).Switch = "PTR"

        Item.ComboBoxItems.Item(17).DisplayName = "RP"
        Item.ComboBoxItems.Item(17).Switch = "RP"

        Item.ComboBoxItems.Item(18).DisplayName = "RT"
        Item.ComboBoxItems.Item(18).Switch = "RT"

        Item.ComboBoxItems.Item(19).DisplayName = "SIG"
        Item.ComboBoxItems.Item(19).Switch = "SIG"

        Item.ComboBoxItems.Item(20).DisplayName = "SOA"
        Item.ComboBoxItems.Item(20).Switch = "SOA"

        Item.ComboBoxItems.Item(21).DisplayName = "SRV"
        Item.ComboBoxItems.Item(21).Switch = "SRV"

        Item.ComboBoxItems.Item(22).DisplayName = "TXT"
        Item.ComboBoxItems.Item(22).Switch = "TXT"

        Item.ComboBoxItems.Item(23).DisplayName = "WINS"
        Item.ComboBoxItems.Item(23).Switch = "WINS"

        Item.ComboBoxItems.Item(24).DisplayName = "WINSR"
        Item.ComboBoxItems.Item(24).Switch = "WINSR"

        Item.ComboBoxItems.Item(25).DisplayName = "WKS"
        Item.ComboBoxItems.Item(25).Switch = "WKS"

        Item.ComboBoxItems.Item(26).DisplayName = "X25"
        Item.ComboBoxItems.Item(26).Switch = "X25"

        ' Unlike the Option and Domain items, Type sets no IsRequired, so it may be left empty.
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' SyntaxPosition values run 3, 4, 5, 6 across the four items, matching their slot order.
        Item.SyntaxPosition = 4
        ReturnCommandItemCollection.Item(1) = Item

        Item = New MyCommandItem
        Item.Index = 2
        Item.DisplayName = "Domain"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = 5
        ReturnCommandItemCollection.Item(2) = Item

        Item = New MyCommandItem
        Item.Index = 3
        Item.DisplayName = "Output To File"
        ' The > switch pairs the file name with output redirection, and AutoQuote is set for the
        ' typed path.
        Item.Switch = ">"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = 6
        ReturnCommandItemCollection.Item(3) = Item

        Return ReturnCommandItemCollection
    End Function
End Module
