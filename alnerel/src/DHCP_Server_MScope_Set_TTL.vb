''' <summary>
''' Builds and returns the parameter list for mscope set ttl, which the set module assigns into slot
''' 6. It uses the same four-entry layout as the scope life list: server, required multicast scope
''' address, required time at position 9, and help. It also sets a ParentName.
''' </summary>
Module DHCP_Server_MScope_Set_TTL
    ''' <summary>
    ''' The function name is the return variable, so no tree index is passed in.
    ''' </summary>
    Public Function InitializeNetshDHCPServerMScopeSetTTLData() As MyCommandItemCollection

        ' ************************************************************************************
        ' 'netsh dhcp server [\\<Computer Name>] mscope <Scope Address> set ttl <time>
        ' ************************************************************************************

        With InitializeNetshDHCPServerMScopeSetTTLData

            ' Four slots, 0 to 3, matching Count = 4.
            ReDim .Item(3)
            .Count = 4

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            ' Label for this list; the scope life list sets none.
            .ParentName = "Netsh DHCP Server MScope Set TTL"
            '  ----------------------------------------------------------------------------
            '  Target server
            '  ----------------------------------------------------------------------------
            .Item(0) = InitializeMyCommandItem()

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
                ' The time value is auto-quoted here, while the scope life time item is not.
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With


            '  ----------------------------------------------------------------------------
            '  Help
            '  -----------------------------------------------------------------------------
            With .Item(3)

                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help at position 10 follows the time value at 9.
                .SyntaxPosition = 10
            End With

        End With
    End Function
End Module
