''' <summary>
''' Builds the menu for the netsh NAP client reset level: a MyCommandItemCollection of nine keyword
''' items (configuration, csp, enforcement, hash, server, tracing, help, trustedservergroup,
''' userinterface). Each item is added by growing the Item array by one slot and filling that slot.
''' All nine share syntax position 5, so they are alternatives in the same slot of the command line,
''' and the collection takes data only from the selected item. Every item except server runs on
''' double-click; server instead holds a nested collection from NAP_Client_Reset_Server, built each
''' time this function runs, and Count is set last from the final index.
''' </summary>
Module NAP_Client_Reset
    '****************************************************
    'PURPOSE: INITIALIZE NETSH NAP CLIENT RESET DATA...
    '****************************************************
    Function InitializeNetshNAPClientResetData() As MyCommandItemCollection
        ' The With block works on the function's own return variable, so every .Item and .Count
        ' below writes straight into the collection that is returned.
        With InitializeNetshNAPClientResetData
            ' True here, unlike the leaf builders, which set False and mark IsEndOfBranch; this
            ' fits nine keywords that all share one syntax position. IsEndOfBranch is left unset
            ' at this level.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside the 0-based item indexes, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1    'initialize
            '---
            Dim itmIDX As Integer
            Dim sPos As Integer     'syntax position...
            '---
            itmIDX = -1     'This Variable's Initial Value Must Be Equal To -1 or Last Item Index, then always PLUS ONE
            ' sPos stays 5 for every item in this file, unlike the leaf builders, which add 1
            ' before each field; for example, csp and tracing both get SyntaxPosition 5.
            sPos = 5    'Syntax Position [General Syntax Meaning]
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ' ReDim Preserve grows the array to itmIDX+1 slots while keeping earlier items;
            ' without Preserve the items already filled would be wiped. Here itmIDX has just gone
            ' from -1 to 0, so the array has one slot.
            ReDim Preserve .Item(itmIDX)
            ' Fields are written straight into the array slot rather than through
            ' InitializeMyCommandItem, so any field not assigned here keeps the slot's default
            ' value.
            .Item(itmIDX).DisplayName = "Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "configuration"
            ' Index mirrors the item's array position; keep the two equal if items are reordered
            ' or inserted.
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).ExecuteOnDBLClick = True
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "CSP"
            .Item(itmIDX).FullName = "Cryptographic Service Provider"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "csp"
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).ExecuteOnDBLClick = True
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "Enforcement"
            .Item(itmIDX).FullName = "Enforcement Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "enforcement"
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).ExecuteOnDBLClick = True
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "Hash"
            .Item(itmIDX).FullName = "Hash Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "hash"
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).ExecuteOnDBLClick = True
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "Server"
            .Item(itmIDX).FullName = "Trusted Server Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "server"
            .Item(itmIDX).Index = itmIDX
            ' server is the only item here that opens a sub-menu instead of running on
            ' double-click, and its nested collection is rebuilt on every call to this function.
            .Item(itmIDX).SubCommandsCollection = NAP_Client_Reset_Server.InitializeNetshNAPClientResetServerData
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "Tracing"
            .Item(itmIDX).FullName = "Tracing Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "tracing"
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).ExecuteOnDBLClick = True
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ' This help entry uses the switch help and is not flagged IsHelpItem, unlike the leaf
            ' builders' help items, which use ? and IsHelpItem.
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "Help"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "help"
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).ExecuteOnDBLClick = True
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "Trusted srv grp"
            .Item(itmIDX).FullName = "Trusted Server Group Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "trustedservergroup"
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).ExecuteOnDBLClick = True
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ' After this ninth item itmIDX is 8, so the Count line below gives 9; that line must
            ' still run last if items are added or removed.
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "User interface"
            .Item(itmIDX).FullName = "User Interface Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "userinterface"
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).ExecuteOnDBLClick = True
            '----------
            .Count = itmIDX + 1     'Don't forget!
        End With
    End Function

End Module
