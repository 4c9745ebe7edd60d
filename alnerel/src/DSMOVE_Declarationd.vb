''' <summary>
''' Builds the option list for the DSMOVE command inside the shared command tree held by
''' ADCommandsDeclarationsModule, writing straight into the tree rather than into a separate object.
''' The function first sizes and flags the sub-collection at slot 3 under the given parent. It then
''' fills each of the ten items with a display name, switch, control type, background colour group
''' and syntax position. Items are written in the order of their Index and SyntaxPosition values, so
''' array slot, Index and position stay in step. The server, domain, user, password and quiet
''' options use the same shared-value group numbers as the DSQUERY computer declarations.
''' </summary>
Module DSMOVE_Declarationd
    ''' <summary>
    ''' parentIndeX_ selects the top-level tree node. That node's SubCommandsCollection must already
    ''' hold an entry at index 3, or every access below fails with an out-of-range index.
    ''' </summary>
    Public Function InitializeDSMOVEData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '====for the DSMOVE command
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.Count = 10
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.IsEndOfBranch = True
        ' -1 leaves no option selected when the list is first shown.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.ParentName = "DSMOVE"
        ' VB array bounds are upper bounds, so (9) gives ten slots, 0 to 9, matching the Count of
        ' 10 set above. The array has to exist before the With blocks below index into it.
        ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.item = New MyCommandItem(9) {}

        '<<object DN>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.item(0)
            ' The object DN sets no Switch, and it is the only item in this list with IsRequired
            ' set.
            .DisplayName = "Object DN"
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            ' Syntax positions run from 3 to 12 across the ten items, one step per item in array
            ' order.
            .SyntaxPosition = 3
            .IsRequired = True
        End With

        '<<new parent DN>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.item(1)
            .DisplayName = "New Parent DN"
            .Switch = "-newparent"
            .Index = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 4
        End With

        '<<new name>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.item(2)
            .DisplayName = "New Name"
            .Switch = "-newname"
            .Index = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 5
        End With

        '<<server>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.item(3)
            .DisplayName = "Server"
            .Switch = "-s"
            .Index = 3
            ' Group numbers 68 to 72 on the server, domain, user, password and quiet items are the
            ' same numbers the DSQUERY computer options use.
            .SharedValuesGroupIndex = 68
            .InputControlType = InputControlTypeEnum.TextBox
            ' Server lists the domain switch -d here and Domain lists -s, so each names the other.
            ' The switch is wrapped in dashes.
            .ExclusiveList = "-d-"
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 6
        End With

        '<<domain name>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.item(4)
            .DisplayName = "Domain"
            .Switch = "-d"
            .Index = 4
            .SharedValuesGroupIndex = 69
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveList = "-s-"
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 7
        End With

        '<<connect as user>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.item(5)
            .DisplayName = "Connect as User"
            .Switch = "-u"
            .Index = 5
            .SharedValuesGroupIndex = 70
            ' Only this item sets a browse dialog, and it is of the Users type.
            .BrowseDialogType = Declarations.BrowseDialogTypeStruct.Users
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 8
        End With

        '<<password>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.item(6)
            .DisplayName = "Password"
            .Switch = "-p"
            .Index = 6
            .SharedValuesGroupIndex = 71
            .InputControlType = InputControlTypeEnum.TextBox
            .IsPassword = True
            .PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            .AutoQuote = True
            .SyntaxPosition = 9
        End With

        '<<quiet mode>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.item(7)
            .DisplayName = "Quiet Mode"
            .Switch = "-q"
            .Index = 7
            .SharedValuesGroupIndex = 72
            ' Checkbox items set no AutoQuote, unlike the text boxes.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        '<<input/output format>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.item(8)
            .DisplayName = "Input/Output Format"
            ' The switch is left empty because each combo entry below holds its own switch: -uc,
            ' -uco or -uci.
            .Switch = ""
            .Index = 8
            .InputControlType = InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            .PermanentBgColor = Declarations.globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 11
            With .ComboBoxItems
                ' ReDim 2 gives three slots, 0 to 2, matching the Count of 3 on the next line.
                ReDim .item(2)
                .Count = 3
                .item(0).DisplayName = "UC"
                .item(0).Switch = "-uc"
                .item(1).DisplayName = "UCO"
                .item(1).Switch = "-uco"
                .item(2).DisplayName = "UCI"
                .item(2).Switch = "-uci"
            End With
        End With

        '<<help item>>
        With ADCommandsDeclarationsModule.ADCommandsVirtualListviewTrEE_.item(parentIndeX_).SubCommandsCollection.item(3).SubCommandsCollection.item(9)
            .DisplayName = "Help"
            .Switch = "/?"
            .Index = 9
            ' Help uses the /? switch and runs on double-click. It takes the separate help
            ' background colour rather than a numbered group.
            .ExecuteOnDBLClick = True
            .IsHelpItem = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .SyntaxPosition = 12
        End With

    End Function

End Module
