''' <summary>
''' Builds and returns the parameter list for mscope set state, which the set module assigns into
''' slot 5. Besides server, scope address and help, it has a required setting item offering a
''' two-entry choice whose switch values are the state numbers.
''' </summary>
Module DHCP_Server_MScope_Set_State
    ''' <summary>
    ''' The function name is the return variable filled by the With block.
    ''' </summary>
    Public Function InitializeNetshDHCPServerMScopeSetStateData() As MyCommandItemCollection

        ' ************************************************************************************
        ' 'netsh dhcp server [\\<Computer Name>] mscope <Scope Address> set State <dwState>
        ' ************************************************************************************

        With InitializeNetshDHCPServerMScopeSetStateData

            ' Four slots, 0 to 3, to match Count = 4.
            ReDim .Item(3)
            .Count = 4

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh DHCP Server MScope Set State"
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
            ' <dwState>
            '  ----------------------------------------------------------------------------
            With .Item(2)

                .Index = 2
                .DisplayName = "Setting"
                ' Per the trailing comment, 1 is a text box and 5 a combo box; this type offers
                ' the combo entries defined next.
                .InputControlType = InputControlTypeEnum.TextAndComboBox ' 1 =  textbox, 5=combobox
                .IsRequired = True
                .AutoQuote = True
                ' Upper bound 1 gives two combo entries, kept in step with Count = 2.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Deactivate"
                ' Each entry's Switch holds the dwState value: Deactivate carries 0 and Activate
                ' carries 1, filling position 9 after the state word.
                .ComboBoxItems.Item(0).Switch = "0"
                .ComboBoxItems.Item(1).DisplayName = "Activate"
                .ComboBoxItems.Item(1).Switch = "1"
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
                ' Help at position 10 follows the state value at 9.
                .SyntaxPosition = 10
            End With

        End With
    End Function
End Module
