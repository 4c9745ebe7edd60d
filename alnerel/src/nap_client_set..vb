''' <summary>
''' Builds the menu for the netsh NAP client set level: seven keyword items at the shared syntax
''' position 5, added one at a time by growing the Item array. Six of them (csp, enforcement, hash,
''' server, tracing and userinterface) each hold a nested collection made by calling the matching
''' leaf builder, so the whole set subtree is built in one call. Help alone runs on double-click.
''' The leaf builders mark their collections as end of branch and number their fields from syntax
''' position 6 upward, after this level's keyword.
''' </summary>
Module NAP_Client_Set
    '****************************************************
    'PURPOSE: INITIALIZE NETSH NAP CLIENT SET DATA...
    '****************************************************
    Function InitializeNetshNAPClientSetData() As MyCommandItemCollection
        With InitializeNetshNAPClientSetData
            ' Only the selected keyword's data is taken at this level, whereas the leaf
            ' collections beneath set False so their fields are not limited to one selected item.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1    'initialize
            '---
            Dim itmIDX As Integer
            Dim sPos As Integer     'syntax position...
            '---
            itmIDX = -1     'This Variable's Initial Value Must Be Equal To -1 or Last Item Index, then always PLUS ONE
            ' Kept at 5 for all seven items. The leaf builders start from the same 5 but add 1
            ' before each field, so CSP's name= lands at 6 and keylength= at 7, after this
            ' keyword.
            sPos = 5    'Syntax Position [General Syntax Meaning]
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "CSP"
            .Item(itmIDX).FullName = "Cryptographic Service Provider"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "csp"
            .Item(itmIDX).Index = itmIDX
            ' The builder runs here and returns a complete collection (CSP name, key length,
            ' help), which is stored in this item.
            .Item(itmIDX).SubCommandsCollection = NAP_Client_Set_CSP.InitializeNetshNAPClientSetCSPData
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "Enforcement"
            .Item(itmIDX).FullName = "Enforcement Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "enforcement"
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).SubCommandsCollection = NAP_Client_Set_Enforcement.InitializeNetshNAPClientSetEnforcementData
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "Hash"
            .Item(itmIDX).FullName = "Hash Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "hash"
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).SubCommandsCollection = NAP_Client_Set_Hash.InitializeNetshNAPClientSetHashData
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "Server"
            .Item(itmIDX).FullName = "Trusted Server Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "server"
            .Item(itmIDX).Index = itmIDX
            ' The server sub-menu comes from the Netsh_NAP_Client_Set_Server module, whose name
            ' differs from the NAP_Client_Set_ prefix of the other builders.
            .Item(itmIDX).SubCommandsCollection = Netsh_NAP_Client_Set_Server.InitializeNetshNAPClientSetServerData
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "Tracing"
            .Item(itmIDX).FullName = "Tracing Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "tracing"
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).SubCommandsCollection = NAP_Client_Set_Tracing.InitializeNetshNAPClientSetTracingData
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            .Item(itmIDX).DisplayName = "Help"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "help"
            .Item(itmIDX).Index = itmIDX
            ' help has no sub-collection and is the only item at this level set to run on
            ' double-click.
            .Item(itmIDX).ExecuteOnDBLClick = True
            '---
            itmIDX = itmIDX + 1       'increment by 1...
            ReDim Preserve .Item(itmIDX)
            ' Last item: itmIDX is 6 here, so the Count line below gives 7.
            .Item(itmIDX).DisplayName = "User interface"
            .Item(itmIDX).FullName = "User Interface Configuration"
            .Item(itmIDX).SyntaxPosition = sPos
            .Item(itmIDX).Switch = "userinterface"
            .Item(itmIDX).Index = itmIDX
            .Item(itmIDX).SubCommandsCollection = NAP_Client_Set_UserInterface.InitializeNetshNAPClientSetUserInterfaceData
            '----------
            .Count = itmIDX + 1     'Don't forget!
        End With
    End Function

End Module
