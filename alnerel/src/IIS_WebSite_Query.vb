''' <summary>
''' Builds the fields under the query action with the same five-slot layout as pause, start and
''' stop. Those are the shared server, user and password switches, a Web Site(s) text box and Help.
''' Here the site field is never flagged as required. The parent menu also marks Query with
''' executeOnDBLClick.
''' </summary>
Module IIS_WebSite_Query
    Public Function InitializeIISWebSiteQueryData() As myCommandItemCollection
        Dim itemTemp As myCommandItem
        Dim helpItem As myCommandItem
        With InitializeIISWebSiteQueryData
            .Count = 5
            ' Five slots, 0 through 4, agree with the Count of 5 set just above.
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .currentlySelectedItemIndex = -1
            .Item(0) = _IIS_Server_Switch.InitializeIISServerSharedSwitchData
            .Item(1) = _IIS_User_Shared_Switch.InitializeIISUserSharedSwitchData
            .Item(2) = _IIS_Password_Shared_Switch.InitializeIISPasswordSharedSwitchData
            '################################################################
            itemTemp = New myCommandItem
            ' Unlike the pause, start and stop lists, isRequired is left unset on this field.
            itemTemp.index = 3
            itemTemp.displayName = "Web Site(s)"
            itemTemp.inputControlType = InputControlTypeEnum.TextBox ' 1 = myTextBox) '13 means TextBoxWithSharedPassword ,3 = menuItem, 2 = checkBox
            itemTemp.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            itemTemp.syntaxPosition = 6
            .Item(3) = itemTemp
            '################################################################
            helpItem = New myCommandItem
            helpItem.index = 4
            helpItem.displayName = "Help"
            helpItem.switch = "/?"
            helpItem.executeOnDBLClick = True
            helpItem.permanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.isHelpItem = True
            helpItem.syntaxPosition = 7
            .Item(4) = helpItem
        End With
    End Function
End Module
