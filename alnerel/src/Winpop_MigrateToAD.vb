Module Winpop_MigrateToAD

    ' ------------------------------------------------------
    '  This function initializes the parameters for the
    '    "Winpop MigrateToAD" commands.
    ' ------------------------------------------------------
    Function InitializeWinpopMigrateToADData() As MyCommandItemCollection

        Dim WinpopMigrateToADData As MyCommandItemCollection

        'Finish initializing the WinpopMigrateToADData variable
        With WinpopMigrateToADData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        'Declare local variables
        Dim ThisCommandItem As New MyCommandItem
        Dim ctr As Integer = -1

        ' SPos starts at 3, as in Winpop_Lock, so the single item gets SyntaxPosition 4 rather
        ' than 3.
        Dim SPos As Integer = 3

        'Args(0)
        ctr += 1
        SPos += 1
        ReDim Preserve WinpopMigrateToADData.Item(ctr)
        WinpopMigrateToADData.Item(ctr) = _Winpop_UserNameDomainName_Shared_Switch.InitializeUserNameDomainNameSharedSwitchData()
        WinpopMigrateToADData.Item(ctr).Index = ctr
        ' The same shared item is used as in Winpop_Lock, but here its DisplayName is replaced
        ' with the user form only.
        WinpopMigrateToADData.Item(ctr).DisplayName = "User@DomainName"
        WinpopMigrateToADData.Item(ctr).SyntaxPosition = SPos
        'End of Args(0)

        WinpopMigrateToADData.Count = ctr + 1

        'Finally, return "WinpopMigrateToADData" to "InitializeWinpopData()
        Return WinpopMigrateToADData

    End Function

End Module
