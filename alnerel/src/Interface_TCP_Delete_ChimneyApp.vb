''' <summary>
''' Builds the parameter list for the delete chimney application command: one required Application
''' item and a Help item, stored by Index in a MyCommandItemCollection whose Count is set last. It
''' follows the same build steps as the add form, without the State combo.
''' </summary>
Module Interface_TCP_Delete_ChimneyApp
    ''' <summary>
    ''' Parameter list for deleting a chimney application entry. It has only Application and Help,
    ''' with no State, so the positions are 6 and 7.
    ''' </summary>
    Function InitializeNetshInterfaceTCPDeleteChimneyAppData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPDeleteChimneyAppData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPDeleteChimneyAppData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPDeleteChimneyAppData.CurrentlySelectedItemIndex = -1
        Dim anItem As New MyCommandItem
        Dim itmIdx As Integer = -1
        Dim syntaxPos As Integer = 5

        '------------------------------------------------------
        anItem = InitializeMyCommandItem()
        ' itmIdx goes from -1 to 0 and syntaxPos from 5 to 6, and Help then takes index 1 and
        ' position 7.
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        anItem.Index = itmIdx
        anItem.DisplayName = "Application"
        anItem.Switch = "application="

        anItem.InputControlType = InputControlTypeEnum.TextBox
        ' These are the same TextBox and FileOpen settings as Application in the add form, so both
        ' forms take this value the same way.
        anItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        anItem.IsRequired = True
        anItem.AutoQuote = True
        anItem.ConcatenateTextValueToPrevText = True
        anItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        anItem.SyntaxPosition = syntaxPos

        ReDim Preserve InitializeNetshInterfaceTCPDeleteChimneyAppData.Item(itmIdx)
        InitializeNetshInterfaceTCPDeleteChimneyAppData.Item(itmIdx) = anItem

        '==============================================================
        Dim helpItm As New MyCommandItem
        itmIdx = itmIdx + 1: syntaxPos = syntaxPos + 1
        helpItm.Index = itmIdx
        helpItm.DisplayName = "Help"
        helpItm.Switch = "?"
        helpItm.ExecuteOnDBLClick = True
        helpItm.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItm.IsHelpItem = True
        helpItm.SyntaxPosition = syntaxPos
        ' Item now spans slots 0 and 1, so Count, set below as itmIdx + 1, is 2.
        ReDim Preserve InitializeNetshInterfaceTCPDeleteChimneyAppData.Item(itmIdx)
        InitializeNetshInterfaceTCPDeleteChimneyAppData.Item(itmIdx) = helpItm
        '=========================================================================
        InitializeNetshInterfaceTCPDeleteChimneyAppData.Count = itmIdx + 1
    End Function

End Module
