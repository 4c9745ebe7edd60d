' Builds the parameter list for the v6 scope "show optionvalue" command, which the scope command
' list attaches as the subcommands of that entry. Entries are appended one at a time into s.Item
' with ReDim Preserve. Meanwhile kk tracks syntax positions so that the optional values come after
' the fixed server (4), scope (7) and command (8) slots. The returned collection holds five
' entries and ends the branch.
Imports System


Module DHCP_Server_V6_Scope_Show_OptionValue
    '--------------------------------
    ' Command
    '--------------------------------


    Public Function InitializeNetshDHCPServerV6ScopeShowOptionValueData() As MyCommandItemCollection
        Dim s As New MyCommandItemCollection

        ' Set to False here, whereas the parent scope list sets True; IsEndOfBranch is set because
        ' no entry below is given a SubCommandsCollection.
        s.ExtractDataOfSelectedItemOnly = False
        s.IsEndOfBranch = True
        s.CurrentlySelectedItemIndex = -1

        Dim item As New MyCommandItem

        Dim aryIndex As Integer = -1
        Dim kk As Integer
        Dim iMaxValues As Integer

        ' kk rises for every entry, including the server and scope entries. Those two reach 8 and
        ' 9 but use the fixed positions 4 and 7 instead, so user gets 10, vendor 11 and Help 12.
        kk = 7
        iMaxValues = 7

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
        ' Only the scope entry is marked required; the server entry may be left empty.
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
        item.DisplayName = "user class name"
        item.Switch = "user="
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        ' User and vendor take positions 10 and 11 here; the reserved option value list places
        ' vendor before user instead.
        item.ConcatenateTextValueToPrevText = True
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
        item.Switch = "vendor="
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

        ' Help is built with New rather than InitializeMyCommandItem and takes the next free
        ' position, 12, after the last value.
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
        ' aryIndex holds the last zero-based index, 4, so Count is 5.
        InitializeNetshDHCPServerV6ScopeShowOptionValueData = s

    End Function


End Module
