''' <summary>
''' Fills the eight-entry subcommand list for the config node of the dynamic set branch, reached by
''' walking the fixed child indexes 9, 1, 3 and 0 below the tree entry chosen by parentIndeX_.
''' Entries 0 to 6 each name one setting and its switch text. Right after each of them is filled, a
''' matching initializer is called with the same parentIndeX_. Entry 7 is a help switch. The list is
''' written into the shared tree in place, and the function returns Nothing.
''' </summary>
Module IPSecurity_Dynamic_SetConfig_Config


    ''' <summary>
    ''' Callers get Nothing back, so any later use must read the filled list from the tree and not
    ''' from the return value.
    ''' </summary>
    Public Function InitializeNetshIPSecurityDynamicSetConfigData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        '=================================================================================================================================
        '==========  INITIALIZES THE SUB COMMANDS FOR 'ipsecurity dynamic set config'  ===================================================
        '=================================================================================================================================

        '================================================================================
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SubCommandsCollection '~~~~~~~~~~~~
            ' ReDim takes the upper bound, so 7 gives eight slots, indexes 0 to 7, which is why
            ' Count is set to 8 on the next line; both must change together when an entry is
            ' added.
            ReDim .Item(7) '###################################################################################################
            .Count = 8
            ' All eight entries share SyntaxPosition 7 and this flag is True, while the policy
            ' lists set it False and give each entry its own rising position.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies below every valid index 0 to 7, so the list starts with no entry chosen.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Set Config"

            .Item(0).DisplayName = "Diagnostics"
            .Item(0).FullName = "IPSecurity Diagnostics"
            .Item(0).Switch = "ipsecdiagnostics"
            .Item(0).SyntaxPosition = 7
            .Item(0).Index = 0

            '----------------------------------------------------------------------------
            InitializeNetshIPSecurityDynamicSetConfigIPSecDiagnosticsData(parentIndeX_)


            .Item(1).DisplayName = "Exemptions"
            .Item(1).FullName = "IPSecurity Exemptions"
            .Item(1).Switch = "ipsecexempt"
            .Item(1).SyntaxPosition = 7
            .Item(1).Index = 1

            '----------------------------------------------------------------------------
            InitializeNetshIPSecurityDynamicSetConfigIPSecExemptionsData(parentIndeX_)


            .Item(2).DisplayName = "LogInterval"
            .Item(2).FullName = "IPSecurity Logging Interval"
            .Item(2).Switch = "ipsecloginterval"
            .Item(2).SyntaxPosition = 7
            .Item(2).Index = 2

            '----------------------------------------------------------------------------
            InitializeNetshIPSecurityDynamicSetConfigIPSecLogIntervalData(parentIndeX_)


            .Item(3).DisplayName = "IKELogging"
            .Item(3).Switch = "ikelogging"
            .Item(3).SyntaxPosition = 7
            .Item(3).Index = 3

            '----------------------------------------------------------------------------
            InitializeNetshIPSecurityDynamicSetConfigIKELoggingData(parentIndeX_)


            .Item(4).DisplayName = "StrongCRLChk"
            .Item(4).FullName = "Strong Certificate Revocation List Checking"
            .Item(4).Switch = "strongcrlcheck"
            .Item(4).SyntaxPosition = 7
            .Item(4).Index = 4

            '----------------------------------------------------------------------------
            InitializeNetshIPSecurityDynamicSetConfigStrongCRLCheckData(parentIndeX_)


            .Item(5).DisplayName = "BootMode"
            .Item(5).Switch = "bootmode"
            .Item(5).SyntaxPosition = 7
            .Item(5).Index = 5

            '----------------------------------------------------------------------------
            InitializeNetshIPSecurityDynamicSetConfigBootModeData(parentIndeX_)


            .Item(6).DisplayName = "BootExemptions"
            .Item(6).Switch = "bootexemptions"
            .Item(6).SyntaxPosition = 7
            .Item(6).Index = 6

            '----------------------------------------------------------------------------
            InitializeNetshIPSecurityDynamicSetConfigBootExemptionsData(parentIndeX_)


            '================================================================================
            '-INSERT HELP FOR THIS ITEM----------------------------------------------------

            .Item(7).DisplayName = "Help"
            ' The help entry uses a question mark as its switch, sits at position 7 like the rest,
            ' and is flagged with ExecuteOnDBLClick.
            .Item(7).Switch = "?"
            .Item(7).SyntaxPosition = 7
            .Item(7).Index = 7
            .Item(7).ExecuteOnDBLClick = True

        End With '##########################################################################
        '================================================================================

        Return Nothing

    End Function


End Module
