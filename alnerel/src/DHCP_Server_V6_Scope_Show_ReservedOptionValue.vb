' Builds the parameter list for the v6 scope "show reservedoptionvalue" command, which the scope
' command list attaches as that entry's subcommands. It follows the same append pattern as the
' show optionvalue list: each entry grows s.Item by one with ReDim Preserve. kk advances once per
' entry, so the values start at position 10, after server 4, scope 7 and command 8. A required
' reserved IP comes before the optional class names, giving six entries in all.
Imports System


Module DHCP_Server_V6_Scope_Show_ReservedOptionValue
    '--------------------------------
    ' Command
    '--------------------------------


    Public Function InitializeNetshDHCPServerV6ScopeShowReservedOptionValueData() As MyCommandItemCollection
        Dim s As New MyCommandItemCollection

        ' False here, as in the show optionvalue list, against True on the parent scope list;
        ' IsEndOfBranch holds because none of the entries below carries a subcommand collection.
        s.ExtractDataOfSelectedItemOnly = False
        s.IsEndOfBranch = True
        s.CurrentlySelectedItemIndex = -1

        Dim item As New MyCommandItem

        Dim aryIndex As Integer = -1
        Dim kk As Integer
        Dim iMaxValues As Integer

        ' kk passes 8 and 9 on the server and scope entries, which use the fixed positions 4 and
        ' 7. So reserved IP gets 10, vendor 11, user 12 and Help 13.
        kk = 7
        iMaxValues = 7 '5 configured + 1 help + 1 0 based

        '----------------------------------------------------------
        ' Sh options data
        '----------------------------------------------------------


        '1
        aryIndex += 1
        kk += 1
        item = InitializeMyCommandItem()
        item.Index = aryIndex
        item.DisplayName = "target server"
        item.SharedValuesGroupIndex = 9 'Voir db
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        'Index du paramtre utiliser dans la commande principale
        item.SyntaxPosition = 4
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex) = item

        '2
        aryIndex += 1
        kk += 1
        item = InitializeMyCommandItem()
        item.Index = aryIndex
        item.DisplayName = "target scope"
        item.SharedValuesGroupIndex = 79 'Voir db
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        'Index du paramtre utiliser dans la commande principale
        item.SyntaxPosition = 7
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex) = item

        '3
        aryIndex += 1
        kk += 1
        item = InitializeMyCommandItem()
        item.Index = aryIndex
        item.DisplayName = "reserved IP"
        item.InputControlType = InputControlTypeEnum.TextBox
        ' Reserved IP sets no switch, so only its position, 10, right after the command, places
        ' it; with the scope it is one of the two required entries.
        item.IsRequired = True
        item.AutoQuote = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        'Index du paramtre utiliser dans la commande principale
        item.SyntaxPosition = kk
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex) = item

        '4
        aryIndex += 1
        kk += 1
        item = InitializeMyCommandItem()
        item.Index = aryIndex
        item.DisplayName = "vendor class name"
        ' Vendor comes before user here, the reverse of the show optionvalue list, so vendor is at
        ' 11 and user at 12 rather than 11 and 10.
        item.Switch = "vendor="
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        'Index du paramtre utiliser dans la commande principale
        item.SyntaxPosition = kk
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex) = item

        '5
        aryIndex += 1
        kk += 1
        item = InitializeMyCommandItem()
        item.Index = aryIndex
        item.DisplayName = "user class name"
        item.Switch = "user="
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        'Index du paramtre utiliser dans la commande principale
        item.SyntaxPosition = kk
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex) = item

        '----------------------------------------------------------
        ' Help data
        '----------------------------------------------------------

        Dim item2 As New MyCommandItem

        ' Help is appended last, built with New rather than InitializeMyCommandItem, and takes the
        ' next position, 13.
        aryIndex += 1
        kk += 1
        item2.Index = aryIndex
        item2.DisplayName = "Help"
        'Ajout du switch (s'il y a lieu)
        item2.Switch = "?"
        item2.ExecuteOnDBLClick = True
        item2.PermanentBgColor = globalHelpItemBackgroundColoR_
        item2.IsHelpItem = True
        item2.SyntaxPosition = kk
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex) = item2


        'Retour de la collection
        s.Count = aryIndex + 1
        ' The last zero-based index is 5, so Count is 6. Adding an entry only needs its own block,
        ' since Count follows from aryIndex.
        InitializeNetshDHCPServerV6ScopeShowReservedOptionValueData = s

    End Function


End Module
