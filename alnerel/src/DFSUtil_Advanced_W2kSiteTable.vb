Module DFSUtil_Advanced_W2kSiteTable
    ''' <summary>
    ''' Builds the three Win2000 static site table commands. Each has its own switch, but all share
    ''' one set of sub-options.
    ''' </summary>
    Public Function InitializeDFSUtilAdvancedW2kSiteTableData() As MyCommandItemCollection

        ' allocate a new myCommandItemCollection structure
        Dim myDfsUtilAdvW2kSiteTblItmsColStr As New MyCommandItemCollection

        ' do not show all of the switch contents
        ' normally the os shell launches the external program
        ' with the file path and then passes on the rest of the
        ' arguments. The external program will in turn
        ' treat the first argument as the only argument associated
        ' with the launching switch. But this is not the case with
        ' the comorgmgt utility program. This program treats
        ' each argument in a  sequence. This means that the first
        ' argument could be the list, the second could be the
        ' search string, and the third could the search scope,
        ' and the forth would be the search filter. There are a
        ' couple of possible solutions to this problem. The first
        ' is to have a dialog form for each switch and allow
        ' the user to set all of the view options. This approach
        ' violates the sense of convenice and may not be what
        ' the user wants. A second approach would be to allow
        ' the user to set each value independently and build the
        ' cumulative commandline switch string. When the user
        ' is done, he can double click to execute the command.
        ' This solution appear to work iniit. But it requires
        ' that for each switch item, the contents are displayed
        ' in the gridview. This will render the status gridview
        ' to have a large number of sub items. Comorgmgt can
        ' handle this, but it will dgrade performance.
        ' A different solution is to specify the default operation
        ' of a command in the parent collection. If the default
        ' values are inadequate then the user can expand the
        ' parent collection and then set the appropriate values.
        myDfsUtilAdvW2kSiteTblItmsColStr.ExtractDataOfSelectedItemOnly = True

        myDfsUtilAdvW2kSiteTblItmsColStr.CurrentlySelectedItemIndex = -1

        Dim nIndex As Integer = -1

        ' This is raised before the child builders run because they read it as their base. It is
        ' lowered again at the end so that entries built after this one see the original value, so
        ' the increase and decrease must stay paired.
        globalNextSyntaxPosition_ += 1

        nIndex += 1
        ReDim Preserve myDfsUtilAdvW2kSiteTblItmsColStr.Item(nIndex)
        With myDfsUtilAdvW2kSiteTblItmsColStr.Item(nIndex)
            .DisplayName = "Purge"
            .Description = "remove the static site table used by win2k"
            ' With the raised base B, this switch sits at B + 1, the child's namespace name at B,
            ' and its help at B + 2.
            .SyntaxPosition = globalNextSyntaxPosition_ + 1
            .Switch = "/PurgeWin2kStaticSiteTable"
            .Index = nIndex
            ' Each entry calls the builder again, so Purge, Show and Update each get the result of
            ' a separate call.
            .SubCommandsCollection = InitializeDFSUtilAdvancedW2kSiteTablePurgeData()
        End With

        nIndex += 1
        ReDim Preserve myDfsUtilAdvW2kSiteTblItmsColStr.Item(nIndex)
        With myDfsUtilAdvW2kSiteTblItmsColStr.Item(nIndex)
            .DisplayName = "Show"
            .Description = "Show the static site table used by win2k"
            .SyntaxPosition = globalNextSyntaxPosition_ + 1
            .Switch = "/ShowWin2kStaticSiteTable"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedW2kSiteTablePurgeData()
        End With

        nIndex += 1
        ReDim Preserve myDfsUtilAdvW2kSiteTblItmsColStr.Item(nIndex)
        With myDfsUtilAdvW2kSiteTblItmsColStr.Item(nIndex)
            .DisplayName = "Update"
            .Description = "update the static site table used by win2k"
            .SyntaxPosition = globalNextSyntaxPosition_ + 1
            .Switch = "/UpdateWin2kStaticSiteTable"
            .Index = nIndex
            .SubCommandsCollection = InitializeDFSUtilAdvancedW2kSiteTablePurgeData()
        End With

        ' Restores the value raised above before returning to DFSUtil_Advanced.
        globalNextSyntaxPosition_ -= 1

        ' Three entries, so the count is 3.
        myDfsUtilAdvW2kSiteTblItmsColStr.Count = (nIndex + 1)

        Return myDfsUtilAdvW2kSiteTblItmsColStr

    End Function
End Module
