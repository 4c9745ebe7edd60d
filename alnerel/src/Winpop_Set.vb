' Builds the option list for the Winpop set-properties command. It holds a required combo that
' picks one of eleven properties, then four value entries whose policy strings name particular
' property choices, then a help entry. Entries are appended by growing the Item array with ReDim
' Preserve while ctr and SPos advance together, which gives indexes 0 to 5 and syntax positions 3
' to 8. Each combo's choices are filled the same way with a counter local to its With block, and
' every Count is set only once its array is complete. Option Strict is on, so an implicit
' narrowing conversion in any of these assignments would not compile.
Option Explicit On
Option Strict On

Module Winpop_Set

    ' ------------------------------------------------------
    '  This function initializes the parameters for the
    '    "Winpop Set Properties" commands.
    '
    'Winpop set [authentication, logging, mailroot, port, socket, 
    '                socketbacklog, socketmax, socketmin, socketthreshold, 
    '                sparequired, threadcount] [value]
    '
    ' ------------------------------------------------------
    Function InitializeWinpopSetData() As MyCommandItemCollection

        ' The Item array starts unallocated; the first ReDim Preserve creates it with one slot,
        ' and each later one adds a slot while keeping the entries already stored.
        Dim WinpopSetData As MyCommandItemCollection

        'Finish initializing the WinpopSetData variable
        With WinpopSetData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With

        'Declare local variables
        Dim ThisCommandItem As New MyCommandItem
        Dim ctr As Integer = -1

        ' SPos is incremented before each use, so the positions run 3 (Property), 4 (New Value), 5
        ' (SPA), 6 (Logging), 7 (Mail Root) and 8 (Help).
        Dim SPos As Integer = 2

        'Args(0)
        ThisCommandItem = InitializeMyCommandItem()
        ' ThisCommandItem is reused for every argument, so each one starts from
        ' InitializeMyCommandItem's result rather than from the fields left by the previous entry.
        ctr += 1
        SPos += 1
        With ThisCommandItem

            .Index = ctr
            .DisplayName = "Property"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SPos

            ' ctr2 is declared inside the With block, so its scope ends there, and each later
            ' block can declare its own ctr2 that starts again at -1.
            Dim ctr2 As Integer = -1

            'Assign Valid Values to the "ComboBoxItems" element of "ThisCommandItem"
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            ' These eleven choices match the get command's list, and each Switch is the lowercase
            ' form of its DisplayName, for example SocketBackLog becomes socketbacklog.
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
            .ComboBoxItems.Item(ctr2).DisplayName = "ThreadCount"
            ' ctr2 ends at 10, so ComboBoxItems.Count is 11.
            .ComboBoxItems.Item(ctr2).Switch = "threadcount"
            '-------------------
            .ComboBoxItems.Count = ctr2 + 1

        End With
        ' The array is written only after the With block has finished filling the combo choices,
        ' so the stored entry already carries all eleven.
        ReDim Preserve WinpopSetData.Item(ctr)
        WinpopSetData.Item(ctr) = ThisCommandItem
        'End of Args(0)

        'Args(1)
        ThisCommandItem = InitializeMyCommandItem()
        ctr += 1
        SPos += 1
        With ThisCommandItem

            .Index = ctr
            .DisplayName = "New Value"
            ' The policy string names eight of the eleven property choices. The other three,
            ' sparequired, logging and mailroot, each have their own value entry below.
            .DependencyPolicies = "authentication^13~24,Port^13~24,socket^13~24,threadcount^13~24,socketbacklog^13~24,socketmax^13~24,socketmin^13~24,socketthreshold^13~24"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SPos

        End With
        ReDim Preserve WinpopSetData.Item(ctr)
        WinpopSetData.Item(ctr) = ThisCommandItem
        'End of Args(1)

        'Args(2)
        ThisCommandItem = InitializeMyCommandItem()
        ctr += 1
        SPos += 1
        With ThisCommandItem

            .Index = ctr
            .DisplayName = "SPA Required New Value"
            ' Unlike the free-text New Value, this entry offers a fixed choice whose Switch values
            ' are "0" and "1", so its Count ends at 2.
            .DependencyPolicies = "sparequired^13~24"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SPos

            Dim ctr2 As Integer = -1

            'Assign Valid Values to the "ComboBoxItems" element of "ThisCommandItem"
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "SPA is NOT required"
            .ComboBoxItems.Item(ctr2).Switch = "0"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "SPA is required"
            .ComboBoxItems.Item(ctr2).Switch = "1"
            '-------------------
            .ComboBoxItems.Count = ctr2 + 1

        End With
        ReDim Preserve WinpopSetData.Item(ctr)
        WinpopSetData.Item(ctr) = ThisCommandItem
        'End of Args(2)

        'Args(3)
        ThisCommandItem = InitializeMyCommandItem()
        ctr += 1
        SPos += 1
        With ThisCommandItem

            .Index = ctr
            .DisplayName = "Logging New Value"
            ' The four logging levels carry Switch values 0 to 3; after the last one ctr2 is 3, so
            ' Count becomes 4.
            .DependencyPolicies = "logging^13~24"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SPos

            Dim ctr2 As Integer = -1

            'Assign Valid Values to the "ComboBoxItems" element of "ThisCommandItem"
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "None"
            .ComboBoxItems.Item(ctr2).Switch = "0"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "Minimum"
            .ComboBoxItems.Item(ctr2).Switch = "1"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "Medium"
            .ComboBoxItems.Item(ctr2).Switch = "2"
            '-------------------
            ctr2 += 1
            ReDim Preserve .ComboBoxItems.Item(ctr2)
            .ComboBoxItems.Item(ctr2).DisplayName = "Maximum"
            .ComboBoxItems.Item(ctr2).Switch = "3"
            '-------------------
            .ComboBoxItems.Count = ctr2 + 1

        End With
        ReDim Preserve WinpopSetData.Item(ctr)
        WinpopSetData.Item(ctr) = ThisCommandItem
        'End of Args(3)

        'Args(4)
        ThisCommandItem = InitializeMyCommandItem()
        ctr += 1
        SPos += 1
        With ThisCommandItem

            .Index = ctr
            .DisplayName = "Mail Root Directory"
            .DependencyPolicies = "mailroot^13~24"
            ' The mail root value is a text box with a folder browse dialog, and unlike the SPA
            ' and logging value entries it is not marked required.
            .BrowseDialogType = BrowseDialogTypeStruct.Folder
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SPos

        End With
        ReDim Preserve WinpopSetData.Item(ctr)
        WinpopSetData.Item(ctr) = ThisCommandItem
        'End of Args(4)

        'Args(5)
        Dim HelpCommandItem As New MyCommandItem
        ' Like the get command's help entry, this one starts from New MyCommandItem rather than
        ' InitializeMyCommandItem.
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
        ReDim Preserve WinpopSetData.Item(ctr)
        ' ctr is 5 at this last entry, so Count below becomes 6.
        WinpopSetData.Item(ctr) = HelpCommandItem
        'End of Args(5)

        WinpopSetData.Count = ctr + 1

        'Finally, return "WinpopSetData" to "InitializeWinpopData()
        Return WinpopSetData

    End Function

End Module
