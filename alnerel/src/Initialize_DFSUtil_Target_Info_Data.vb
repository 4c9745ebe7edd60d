Option Explicit On
Option Strict On
Module Initialize_DFSUtil_Target_Info_Data

    ''' <summary>
    ''' Leaf field list for viewing target info. It copies globalNextSyntaxPosition_ into a local and
    ''' never changes the global. With the global at 3, the two fields take positions 4 and 5, and
    ''' Help takes 6.
    ''' </summary>
    Function InitializeDFSUtilTargetInfoData() As MyCommandItemCollection
        Dim myCommandItemOptionS_ As New MyCommandItem
        Dim myCommandItemCollectioN_ As MyCommandItemCollection = Nothing
        With myCommandItemCollectioN_
            .ExtractDataOfSelectedItemOnly = False   'extract data from subitems.
            ' Marks this list as a leaf; none of its items has sub-commands.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim indeX As Integer = -1
            Dim syntaxPositioN_ As Integer = globalNextSyntaxPosition_

            'include single item

            'single item start
            myCommandItemOptionS_ = InitializeMyCommandItem()
            ' The variable was just reset from InitializeMyCommandItem, so no setting from an
            ' earlier field carries into this one.
            indeX += 1
            syntaxPositioN_ += 1
            myCommandItemOptionS_.Index = indeX
            myCommandItemOptionS_.DisplayName = "UNC path of DFS link"
            myCommandItemOptionS_.InputControlType = InputControlTypeEnum.TextBox
            myCommandItemOptionS_.AutoQuote = True
            myCommandItemOptionS_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCommandItemOptionS_.SyntaxPosition = syntaxPositioN_

            ReDim Preserve .Item(indeX)
            .Item(indeX) = myCommandItemOptionS_
            'single item end

            'single item start
            myCommandItemOptionS_ = InitializeMyCommandItem()
            indeX += 1
            syntaxPositioN_ += 1
            myCommandItemOptionS_.Index = indeX
            myCommandItemOptionS_.DisplayName = "UNC path to the share on the Target Server (\\Server\SharePath)"
            myCommandItemOptionS_.InputControlType = InputControlTypeEnum.TextBox
            ' Only the share path is required; the link path field above may be left empty.
            myCommandItemOptionS_.IsRequired = True
            myCommandItemOptionS_.AutoQuote = True
            myCommandItemOptionS_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCommandItemOptionS_.SyntaxPosition = syntaxPositioN_

            ReDim Preserve .Item(indeX)
            .Item(indeX) = myCommandItemOptionS_
            'single item end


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
