''' <summary>
''' Builds the option list for the Winpop delete command from three entries: a required domain-name
''' text box, the shared user-and-domain entry and a delete-user check box. Each entry is appended
''' by growing the Item array with ReDim Preserve. Count is written from ctr only after the last
''' entry is stored.
''' </summary>
Module Winpop_Delete

    ' ------------------------------------------------------
    '  This function initializes the parameters for the
    '    "Winpop Delete" commands.
    ' ------------------------------------------------------
    Function InitializeWinpopDeleteData() As MyCommandItemCollection

        Dim WinpopDeleteData As MyCommandItemCollection

        'Finish initializing the WinpopDeleteData variable
        With WinpopDeleteData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        'Declare local variables
        Dim ThisCommandItem As New MyCommandItem
        Dim ctr As Integer = -1

        ' ctr starts at -1 and SPos at 2, and both are incremented before each entry, so indexes
        ' run 0 to 2, syntax positions run 3 to 5, and Count ends as 2 + 1 = 3.
        Dim SPos As Integer = 2

        'Args(0)
        ThisCommandItem = InitializeMyCommandItem()
        ctr += 1
        SPos += 1
        With ThisCommandItem

            .Index = ctr
            .DisplayName = "Domain Name"
            ' This entry and the shared one below each name the other in ExclusiveList: this one
            ' by the text UserName@DomainName, the other by the display name Domain Name.
            .ExclusiveList = "-UserName@DomainName-"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SPos

        End With
        ReDim Preserve WinpopDeleteData.Item(ctr)
        WinpopDeleteData.Item(ctr) = ThisCommandItem
        'End of Args(0)

        'Args(1)
        ctr += 1
        SPos += 1
        ReDim Preserve WinpopDeleteData.Item(ctr)
        ' The shared initializer supplies the whole entry, and its ExclusiveList, Index and
        ' SyntaxPosition are then overwritten in the array so it fits this command's sequence.
        WinpopDeleteData.Item(ctr) = _Winpop_UserNameDomainName_Shared_Switch.InitializeUserNameDomainNameSharedSwitchData()
        WinpopDeleteData.Item(ctr).ExclusiveList = "-Domain Name-"
        WinpopDeleteData.Item(ctr).Index = ctr
        WinpopDeleteData.Item(ctr).SyntaxPosition = SPos
        'End of Args(1)

        'Args(2)
        ThisCommandItem = InitializeMyCommandItem()
        ctr += 1
        SPos += 1
        With ThisCommandItem

            .Index = ctr
            .DisplayName = "Delete User"
            ' The policy string ties this check box to the UserName@DomainName entry.
            .DependencyPolicies = "UserName@DomainName^14~24"
            .Switch = "/deleteuser"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SPos

        End With
        ReDim Preserve WinpopDeleteData.Item(ctr)
        WinpopDeleteData.Item(ctr) = ThisCommandItem
        'End of Args(2)

        WinpopDeleteData.Count = ctr + 1

        'Finally, return "WinpopDeleteData" to "InitializeWinpopData()
        Return WinpopDeleteData

    End Function

End Module
