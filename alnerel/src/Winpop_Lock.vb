Module Winpop_Lock

    ' ------------------------------------------------------
    '  This function initializes the parameters for the
    '    "Winpop Lock" commands.
    ' ------------------------------------------------------
    Function InitializeWinpopLockData() As MyCommandItemCollection

        Dim WinpopLockData As MyCommandItemCollection

        'Finish initializing the WinpopLockData variable
        With WinpopLockData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        'Declare local variables
        Dim ThisCommandItem As New MyCommandItem
        Dim ctr As Integer = -1

        ' SPos starts at 3, so the single item gets SyntaxPosition 4. This is one later than the
        ' first item of Get, Set, Delete and List, which start SPos at 2.
        Dim SPos As Integer = 3

        'Args(0)
        ctr += 1
        SPos += 1
        ReDim Preserve WinpopLockData.Item(ctr)
        WinpopLockData.Item(ctr) = _Winpop_UserNameDomainName_Shared_Switch.InitializeUserNameDomainNameSharedSwitchData()
        WinpopLockData.Item(ctr).Index = ctr
        ' The shared item's DisplayName is replaced after it is stored, so that it names both
        ' forms.
        WinpopLockData.Item(ctr).DisplayName = "Domain Name | UserName@DomainName"
        WinpopLockData.Item(ctr).SyntaxPosition = SPos
        'End of Args(0)

        WinpopLockData.Count = ctr + 1

        'Finally, return "WinpopLockData" to "InitializeWinpopData()
        Return WinpopLockData

    End Function

End Module
