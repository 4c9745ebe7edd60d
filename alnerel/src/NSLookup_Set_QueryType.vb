''' <summary>
''' Builds the value level under "set querytype=". It holds one required item whose input is a combo
''' box of 27 DNS record types, so the user picks from a fixed list instead of typing. The list is
''' written into the item's ComboBoxItems, and the item is then stored in a one-slot collection
''' marked as the end of its branch. NSLookup_Set_Type builds an identical list separately for the
''' "type=" keyword.
''' </summary>
Module NSLookup_Set_QueryType


    Public Function InitializeNSLookupSetQueryTypeData() As MyCommandItemCollection

        Dim MyCommandItemCollectionWk As New MyCommandItemCollection

        '------------------------------------------------------
        MyCommandItemCollectionWk.Count = 1
        ' With Count 1 the bound Count - 1 is 0, which gives exactly the one slot the finished
        ' item is assigned to at the end.
        ReDim MyCommandItemCollectionWk.Item(MyCommandItemCollectionWk.Count - 1)
        MyCommandItemCollectionWk.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionWk.IsEndOfBranch = True
        MyCommandItemCollectionWk.CurrentlySelectedItemIndex = -1
        '-------------------------------------------------------------------------------------------

        Dim MyCommandItem As New MyCommandItem

        MyCommandItem.Index = 0
        MyCommandItem.DisplayName = "Type"

        ' A combo box is used here, unlike the text boxes of the other "set" values, because the
        ' record type must come from the list built below.
        MyCommandItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        With MyCommandItem.ComboBoxItems
            ' Count 27 with ReDim .Item(.Count - 1) gives slots 0 to 26. To add a record type,
            ' raise Count and append at the next index, or the write falls outside the array.
            .Count = 27
            ReDim .Item(.Count - 1)

            ' Each entry's DisplayName equals its Switch, so the type shown in the list is the
            ' same text used as the value.
            .Item(0).DisplayName = "A"
            .Item(0).Switch = "A"

            .Item(1).DisplayName = "AAAA"
            .Item(1).Switch = "AAAA"


            .Item(2).DisplayName = "AFSDB"
            .Item(2).Switch = "AFSDB"

            .Item(3).DisplayName = "CNAME"
            .Item(3).Switch = "CNAME"

            .Item(4).DisplayName = "HINFO"
            .Item(4).Switch = "HINFO"

            .Item(5).DisplayName = "ISDN"
            .Item(5).Switch = "ISDN"

            .Item(6).DisplayName = "KEY"
            .Item(6).Switch = "KEY"

            .Item(7).DisplayName = "MB"
            .Item(7).Switch = "MB"

            .Item(8).DisplayName = "MD"
            .Item(8).Switch = "MD"

            .Item(9).DisplayName = "MF"
            .Item(9).Switch = "MF"

            .Item(10).DisplayName = "MG"
            .Item(10).Switch = "MG"

            .Item(11).DisplayName = "MR"
            .Item(11).Switch = "MR"

            .Item(12).DisplayName = "MINFO"
            .Item(12).Switch = "MINFO"

            .Item(13).DisplayName = "MX"
            .Item(13).Switch = "MX"

            .Item(14).DisplayName = "NS"
            .Item(14).Switch = "NS"

            .Item(15).DisplayName = "NXT"
            .Item(15).Switch = "NXT"

            .Item(16).DisplayName = "PTR"
            .Item(16).Switch = "PTR"

            .Item(17).DisplayName = "RP"
            .Item(17).Switch = "RP"

            .Item(18).DisplayName = "RT"
            .Item(18).Switch = "RT"

            .Item(19).DisplayName = "SIG"
            .Item(19).Switch = "SIG"

            .Item(20).DisplayName = "SOA"
            .Item(20).Switch = "SOA"

            .Item(21).DisplayName = "SRV"
            .Item(21).Switch = "SRV"

            .Item(22).DisplayName = "TXT"
            .Item(22).Switch = "TXT"

            .Item(23).DisplayName = "WINS"
            .Item(23).Switch = "WINS"

            .Item(24).DisplayName = "WINSR"
            .Item(24).Switch = "WINSR"

            .Item(25).DisplayName = "WKS"
            .Item(25).Switch = "WKS"

            .Item(26).DisplayName = "X25"
            .Item(26).Switch = "X25"
        End With

        ' The remaining flags match the text-box value items. The item is required and sits at
        ' ParameterPosition, one slot after "querytype=".
        MyCommandItem.IsRequired = True
        MyCommandItem.ConcatenateTextValueToPrevText = True
        MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyCommandItem.SyntaxPosition = SyntaxPositionConst.ParameterPosition

        ' The item is stored only after its combo list and flags are complete.
        MyCommandItemCollectionWk.Item(0) = MyCommandItem

        '---------------------------------------------------------
        Return MyCommandItemCollectionWk
    End Function


End Module
