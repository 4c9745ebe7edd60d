''' <summary>
''' Builds and returns the parameter list for mscope show clients, growing the item array one entry
''' at a time rather than sizing it up front. Two counters drive this: one gives each new entry its
''' index, and the other supplies the help entry's syntax position. Count is set from the final
''' index at the end.
''' </summary>
Module DHCP_Server_MScope_Show_Clients
    Public Function InitializeNetshDHCPServerMScopeShowClientsData() As MyCommandItemCollection

        ' -------------------------------
        ' 'netsh dhcp server [\\<Computer Name>] mscope <Scope Address> show clients
        '---------------------------------
        ' ************************************************************************************

        With InitializeNetshDHCPServerMScopeShowClientsData
            ' One working variable is reused, but each block creates a fresh item before filling
            ' it, so the stored entries never share an instance.
            Dim cCommandItem As MyCommandItem


            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            cCommandItem = Nothing
            Dim icmItmIndex, itmmcCount As Integer
            icmItmIndex = -1
            ' icmItmIndex starts at -1 so the first increment gives index 0. itmmcCount starts at
            ' 7, so after the three increments below it reaches 10, the help position.
            itmmcCount = 7

            ' *************************************************************
            ' Target server <IP address> 
            ' ***************************************************************

            cCommandItem = InitializeMyCommandItem()
            icmItmIndex += 1
            itmmcCount += 1

            With cCommandItem

                .Index = icmItmIndex
                .DisplayName = "target server"
                .SharedValuesGroupIndex = 9
                .InputControlType = InputControlTypeEnum.TextBox ' 1 =  textbox,
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            ' ReDim Preserve grows the array to the new index while keeping earlier entries.
            ' Without Preserve, the server entry would be lost when the scope entry is added.
            ReDim Preserve .Item(icmItmIndex)
            .Item(icmItmIndex) = cCommandItem


            ' **************************************************************************************
            ' target multicast scope
            ' **************************************************************************************

            cCommandItem = InitializeMyCommandItem()
            icmItmIndex += 1
            itmmcCount += 1

            With cCommandItem

                .Index = icmItmIndex
                .DisplayName = "target multicast scope"
                .SharedValuesGroupIndex = 75
                .InputControlType = InputControlTypeEnum.TextBox ' 1 =  textbox,
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6

            End With
            ReDim Preserve .Item(icmItmIndex)
            .Item(icmItmIndex) = cCommandItem


            ' ********************************************************************************
            '  Help
            ' ********************************************************************************


            cCommandItem = New MyCommandItem

            ' Help is created with New instead of InitializeMyCommandItem, then numbered by the
            ' same counters.
            icmItmIndex += 1
            itmmcCount += 1

            With cCommandItem
                .Index = icmItmIndex
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' itmmcCount goes 7, then 8 after the server, 9 after the scope and 10 here, so
                ' help lands at position 10. An item inserted before help shifts it along
                ' automatically.
                .SyntaxPosition = itmmcCount
            End With

            ReDim Preserve .Item(icmItmIndex)
            .Item(icmItmIndex) = cCommandItem
            ' Count becomes 2 + 1 = 3, derived from the last index so that it matches the array
            ' length.
            .Count = icmItmIndex + 1

        End With

    End Function
End Module
