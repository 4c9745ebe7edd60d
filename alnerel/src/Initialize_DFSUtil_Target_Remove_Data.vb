' Builds the field list for removing a folder target: the DFS path of the link, the UNC path of
' the target share, and Help. Only the share path is marked required. Entries are stored in order
' with consecutive indexes, and Count matches the number stored.
Option Explicit On
Option Strict On
Module Initialize_DFSUtil_Target_Remove_Data

    ''' <summary>
    ''' Field list for removing a folder target. As in the add list, positions start one past
    ''' globalNextSyntaxPosition_, and the global is not changed here.
    ''' </summary>
    Function InitializeDFSUtilTargetRemoveData() As MyCommandItemCollection
        Dim myCommandItemOptionS_ As New MyCommandItem
        Dim myCommandItemCollectioN_ As MyCommandItemCollection = Nothing
        With myCommandItemCollectioN_
            .ExtractDataOfSelectedItemOnly = False   'extract data from subitems.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim indeX As Integer = -1
            ' Example: with the global at 3, the link path gets 4, the share path 5 and Help 6.
            Dim syntaxPositioN_ As Integer = globalNextSyntaxPosition_

            'DFS Path of link target
            myCommandItemOptionS_ = InitializeMyCommandItem()
            indeX += 1
            syntaxPositioN_ += 1
            myCommandItemOptionS_.Index = indeX
            myCommandItemOptionS_.DisplayName = "DFS Path of link target"
            myCommandItemOptionS_.InputControlType = InputControlTypeEnum.TextBox
            ' This first field is auto-quoted but not marked IsRequired, unlike the share path
            ' below.
            myCommandItemOptionS_.AutoQuote = True
            myCommandItemOptionS_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCommandItemOptionS_.SyntaxPosition = syntaxPositioN_
            ReDim Preserve .Item(indeX)
            .Item(indeX) = myCommandItemOptionS_

            'add UNC path of target
            myCommandItemOptionS_ = InitializeMyCommandItem()
            indeX += 1
            syntaxPositioN_ += 1
            myCommandItemOptionS_.Index = indeX
            myCommandItemOptionS_.DisplayName = "UNC path to the share on the Target Server (\\Server\SharePath)"
            myCommandItemOptionS_.InputControlType = InputControlTypeEnum.TextBox
            myCommandItemOptionS_.IsRequired = True
            myCommandItemOptionS_.AutoQuote = True
            myCommandItemOptionS_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCommandItemOptionS_.SyntaxPosition = syntaxPositioN_
            ReDim Preserve .Item(indeX)
            .Item(indeX) = myCommandItemOptionS_

            'help item start
            Dim myCmdItem As New MyCommandItem
            indeX += 1
            syntaxPositioN_ += 1
            myCmdItem.Index = indeX
            myCmdItem.DisplayName = "Help"
            myCmdItem.Switch = "/?"
            myCmdItem.ExecuteOnDBLClick = True
            myCmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            myCmdItem.IsHelpItem = True
            myCmdItem.SyntaxPosition = syntaxPositioN_

            ReDim Preserve .Item(indeX)
            .Item(indeX) = myCmdItem
            'help item end

            .Count = indeX + 1
        End With
        Return myCommandItemCollectioN_
    End Function

End Module
