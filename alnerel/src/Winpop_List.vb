Module Winpop_List

    ' ------------------------------------------------------
    '  This function initializes the parameters for the
    '    "Winpop List" commands.
    ' ------------------------------------------------------
    Function InitializeWinpopListData() As MyCommandItemCollection

        Dim WinpopListData As MyCommandItemCollection

        'Finish initializing the WinpopListData variable
        With WinpopListData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        'Declare local variables
        Dim ThisCommandItem As New MyCommandItem
        Dim ctr As Integer = -1

        Dim SPos As Integer = 2

        'Args(0)
        ThisCommandItem = InitializeMyCommandItem()
        ctr += 1
        SPos += 1
        With ThisCommandItem

            ' The only item is optional, with IsRequired left unset, and there is no Help item.
            ' Count is 1 and the item sits at SyntaxPosition 3.
            .Index = ctr
            .DisplayName = "Domain Name"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SPos

        End With
        ReDim Preserve WinpopListData.Item(ctr)
        WinpopListData.Item(ctr) = ThisCommandItem
        'End of Args(0)

        WinpopListData.Count = ctr + 1

        'Finally, return "WinpopListData" to "InitializeWinpopData()
        Return WinpopListData

    End Function

End Module
