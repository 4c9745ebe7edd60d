' Builds the field list for adding a folder target: the link's UNC path, the target share's UNC
' path, a Restore check box and Help. Both path fields are required, auto-quoted text inputs.
' Restore carries the restore switch and takes no text. Positions come from a local copy of
' globalNextSyntaxPosition_, so this builder reads the depth set by its caller and leaves the
' global as it found it. The target menu calls it while that global is raised.
Option Explicit On
Option Strict On
Module Initialize_DFSUtil_Target_Add_Data

    Function InitializeDFSUtilTargetAddData() As MyCommandItemCollection
        Dim myCommandItemOptionS_ As New MyCommandItem
        Dim myCommandItemCollectioN_ As MyCommandItemCollection = Nothing
        With myCommandItemCollectioN_
            .ExtractDataOfSelectedItemOnly = False   'extract data from subitems.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim indeX As Integer = -1
            ' With the global at 3 on entry, the link field gets 4, the share field 5, Restore 6
            ' and Help 7.
            Dim syntaxPositioN_ As Integer = globalNextSyntaxPosition_

            'add UNC of DFS link
            myCommandItemOptionS_ = InitializeMyCommandItem()
            ' index is raised before each ReDim Preserve, so the array grows by one slot per entry
            ' and earlier entries are kept.
            indeX += 1
            syntaxPositioN_ += 1
            myCommandItemOptionS_.Index = indeX
            myCommandItemOptionS_.DisplayName = "UNC path of link"
            myCommandItemOptionS_.InputControlType = InputControlTypeEnum.TextBox
            myCommandItemOptionS_.IsRequired = True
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

            'restore    
            myCommandItemOptionS_ = InitializeMyCommandItem()
            indeX += 1
            syntaxPositioN_ += 1
            myCommandItemOptionS_.Index = indeX
            myCommandItemOptionS_.DisplayName = "Restore"
            myCommandItemOptionS_.Switch = "restore"
            ' Unlike the two path fields, Restore has a Switch and does not set AutoQuote.
            myCommandItemOptionS_.InputControlType = InputControlTypeEnum.CheckBox
            myCommandItemOptionS_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCommandItemOptionS_.SyntaxPosition = syntaxPositioN_
            ReDim Preserve .Item(indeX)
            .Item(indeX) = myCommandItemOptionS_

            'help item start
            Dim myCmdItem As New MyCommandItem
            ' Help is built with New rather than InitializeMyCommandItem, is flagged IsHelpItem
            ' and uses the help background color.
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
