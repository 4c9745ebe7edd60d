''' <summary>
''' Builds and returns a standalone parameter list for mscope set scopelife, which the set module
''' assigns into its slot 4. The list has four entries: target server, required multicast scope
''' address, required time value and help.
''' </summary>
Module DHCP_Server_MScope_Set_ScopeLife
    ''' <summary>
    ''' The function name serves as the return variable, so the With block fills the value that is
    ''' returned; no tree index is needed.
    ''' </summary>
    Public Function InitializeNetshDHCPServerMScopeSetScopeLifeData() As MyCommandItemCollection

        ' ************************************************************************************
        ' 'netsh dhcp server [\\<Computer Name>] mscope <Scope Address> set ScopeLife <time>
        ' ************************************************************************************

        With InitializeNetshDHCPServerMScopeSetScopeLifeData

            ' Upper bound 3 gives four slots, matching Count = 4 on the next line.
            ReDim .Item(3)
            .Count = 4

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            '  ----------------------------------------------------------------------------
            '  Target server
            '  ----------------------------------------------------------------------------
            .Item(0) = InitializeMyCommandItem()

            ' Items 0 and 1 are replaced by InitializeMyCommandItem results before being filled.
            ' Items 2 and 3 are edited as the ReDim left them.
            With .Item(0)

                .Index = 0
                .DisplayName = "target server"
                .SharedValuesGroupIndex = 9
                .InputControlType = InputControlTypeEnum.TextBox ' 1 =  textbox,
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With

            '  ----------------------------------------------------------------------------
            '  target multicast scope
            '  ----------------------------------------------------------------------------
            .Item(1) = InitializeMyCommandItem()

            With .Item(1)

                .Index = 1
                .DisplayName = "target multicast scope"
                .SharedValuesGroupIndex = 75
                .InputControlType = InputControlTypeEnum.TextBox ' 1 =  textbox,
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With

            '  ----------------------------------------------------------------------------
            ' <time>
            '  ----------------------------------------------------------------------------
            With .Item(2)

                .Index = 2
                .DisplayName = "Time"
                .InputControlType = InputControlTypeEnum.TextBox ' 1 =  textbox,
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Position 9 is the value right after the scopelife word at position 8; AutoQuote
                ' is not set on this item, unlike the server and scope entries.
                .SyntaxPosition = 9
            End With


            '  ----------------------------------------------------------------------------
            '  Help
            '  -----------------------------------------------------------------------------
            With .Item(3)

                ' No ParentName is set on this list, while the State and TTL lists each set one.
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10
            End With

        End With
    End Function
End Module
