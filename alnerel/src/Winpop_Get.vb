''' <summary>
''' Builds the option list for the Winpop get-properties command: a required combo box that picks
''' one of eleven properties, followed by a help entry. Entries are appended one at a time by
''' growing the Item array with ReDim Preserve, and ctr and SPos advance together, so indexes run 0
''' and 1 and syntax positions run 3 and 4. The combo's own ComboBoxItems array is filled the same
''' way with a separate counter. Each Count is written only once its array is complete, so it
''' matches the array length.
''' </summary>
Module Winpop_Get

    ' ------------------------------------------------------
    '  This function initializes the parameters for the
    '    "Winpop Get Properties" commands.
    ' ------------------------------------------------------
    Function InitializeWinpopGetData() As MyCommandItemCollection

        Dim WinpopGetData As MyCommandItemCollection

        'Finish initializing the WinpopGetData variable
        With WinpopGetData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        'Declare local variables
        Dim ThisCommandItem As New MyCommandItem
        Dim ctr As Integer = -1

        ' SPos is incremented before it is used, so the first entry lands at syntax position 3.
        Dim SPos As Integer = 2

        'Args(0)
        ThisCommandItem = InitializeMyCommandItem()
        ' ctr starts at -1 for the same reason, which makes the first slot 0; ReDim Preserve on
        ' the still-unallocated Item array then creates it with one element.
        ctr += 1
        SPos += 1
        With ThisCommandItem

            .Index = ctr
            .DisplayName = "Property"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SPos

            ' ctr2 counts the combo choices apart from ctr, and each choice pairs a DisplayName
            ' with the lowercase form of that name as its Switch.
            Dim ctr2 As Integer = -1

            'Assign Valid Values to the "ComboBoxItems" element of "ThisCommandItem"
            ctr2 += 1
            ' Growing by one with Preserve keeps the choices already written; a plain ReDim would
            ' clear them.
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "Authentication"
            .ComboBoxItems.Item(ctr2).Switch = "authentication"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "Logging"
            .ComboBoxItems.Item(ctr2).Switch = "logging"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "MailRoot"
            .ComboBoxItems.Item(ctr2).Switch = "mailroot"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "Port"
            .ComboBoxItems.Item(ctr2).Switch = "port"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "Socket"
            .ComboBoxItems.Item(ctr2).Switch = "socket"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "SocketBackLog"
            .ComboBoxItems.Item(ctr2).Switch = "socketbacklog"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "SocketMax"
            .ComboBoxItems.Item(ctr2).Switch = "socketmax"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "SocketMin"
            .ComboBoxItems.Item(ctr2).Switch = "socketmin"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "SocketThreshold"
            .ComboBoxItems.Item(ctr2).Switch = "socketthreshold"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "SPARequired"
            .ComboBoxItems.Item(ctr2).Switch = "sparequired"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            ' After this eleventh choice ctr2 is 10, so ComboBoxItems.Count becomes 11.
            .ComboBoxItems.Item(ctr2).DisplayName = "ThreadCount"
            .ComboBoxItems.Item(ctr2).Switch = "threadcount"
            '-------------------
            .ComboBoxItems.Count = ctr2 + 1

        End With
        ' ctr is still 0 here, so the finished combo entry goes into the first slot.
        ReDim Preserve WinpopGetData.Item(ctr)
        WinpopGetData.Item(ctr) = ThisCommandItem
        'End of Args(0)

        'Args(1)
        Dim HelpCommandItem As New MyCommandItem
        ' The help entry starts from New MyCommandItem instead of InitializeMyCommandItem, so it
        ' does not get whatever that function sets.
        ctr += 1
        SPos += 1
        With HelpCommandItem

            .Index = ctr
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = SPos

        End With
        ' ctr is 1 here, so the help entry takes the second slot and Count below becomes 2.
        ReDim Preserve WinpopGetData.Item(ctr)
        WinpopGetData.Item(ctr) = HelpCommandItem
        'End of Args(1)

        WinpopGetData.Count = ctr + 1

        'Finally, return "WinpopGetData" to "InitializeWinpopData()
        Return WinpopGetData

    End Function

End Module
