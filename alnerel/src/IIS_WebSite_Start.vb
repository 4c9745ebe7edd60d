''' <summary>
''' Builds the fields under the start action: shared server, user and password switches, a required
''' Web Site(s) text box, and Help. The collection is flagged as a branch end, and each field's data
''' is extracted rather than only the selected one. The layout is the same as pause and stop.
''' </summary>
Module IIS_WebSite_Start
    Public Function InitializeIISWebSiteStartData() As myCommandItemCollection
        Dim itemTemp As myCommandItem
        Dim helpItem As myCommandItem
        With InitializeIISWebSiteStartData
            .Count = 5
            ' ReDim .Item(4) yields five elements, which agrees with the Count of 5 assigned
            ' first.
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .currentlySelectedItemIndex = -1
            .Item(0) = _IIS_Server_Switch.InitializeIISServerSharedSwitchData
            .Item(1) = _IIS_User_Shared_Switch.InitializeIISUserSharedSwitchData
            .Item(2) = _IIS_Password_Shared_Switch.InitializeIISPasswordSharedSwitchData
            '################################################################
            itemTemp = New myCommandItem
            itemTemp.index = 3
            itemTemp.displayName = "Web Site(s)"
            itemTemp.inputControlType = InputControlTypeEnum.TextBox ' 1 = myTextBox) '13 means TextBoxWithSharedPassword ,3 = menuItem, 2 = checkBox
            itemTemp.isRequired = True
            itemTemp.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The site names go to position 6, after the /start switch at 5, and Help goes to 7.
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
