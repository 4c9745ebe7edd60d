''' <summary>
''' Builds and returns the parameter list for mscope show excluderange, using the same grow-by-one
''' pattern as the show clients list. An index counter and a position counter advance together, and
''' Count comes from the last index. The second entry is labelled target scope and linked through
''' group 76, rather than the 75 used by the multicast scope items in the other modules.
''' </summary>
Module DHCP_Server_MScope_Show_ExcludeRange
    ''' <summary>
    ''' The function name acts as the returned collection, and no tree index is passed.
    ''' </summary>
    Public Function InitializeNetshDHCPServerMScopeShowExcludeRangeData() As MyCommandItemCollection

        ' -------------------------------
        ' 'netsh dhcp server [\\<Computer Name>] mscope <Scope Address> show excluderange
        '---------------------------------
        ' ************************************************************************************

        With InitializeNetshDHCPServerMScopeShowExcludeRangeData
            Dim cCommandItem As MyCommandItem

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1


            cCommandItem = Nothing
            Dim icmItmIndex, itmmcCount As Integer
            icmItmIndex = -1
            ' The counters start at -1 and 7 so that the first entry gets index 0 and help ends on
            ' position 10.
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
            ReDim Preserve .Item(icmItmIndex)
            .Item(icmItmIndex) = cCommandItem

            ' **************************************************************************************
            ' target scope
            ' **************************************************************************************

            cCommandItem = InitializeMyCommandItem()
            icmItmIndex += 1
            itmmcCount += 1

            With cCommandItem

                .Index = icmItmIndex
                .DisplayName = "target scope"
                ' Group 76 is used only here among these modules; the other scope items use 75.
                .SharedValuesGroupIndex = 76
                .InputControlType = InputControlTypeEnum.TextBox ' 1 =  textbox,
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6

            End With
            ' Preserve keeps the server entry at slot 0 while slot 1 is added.
            ReDim Preserve .Item(icmItmIndex)
            .Item(icmItmIndex) = cCommandItem


            ' ********************************************************************************
            '  Help
            ' ********************************************************************************


            cCommandItem = New MyCommandItem

            icmItmIndex += 1
            itmmcCount += 1

            With cCommandItem
                .Index = icmItmIndex
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' itmmcCount is 10 by now (7 plus three increments), placing help after the scope
                ' address at 6.
                .SyntaxPosition = itmmcCount
            End With

            ReDim Preserve .Item(icmItmIndex)
            .Item(icmItmIndex) = cCommandItem
            ' Count becomes 3, one past the final index 2.
            .Count = icmItmIndex + 1

        End With

    End Function
End Module
