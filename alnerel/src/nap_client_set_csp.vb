''' <summary>
''' Builds the parameter list for set csp. Each parameter takes the next syntax position, so name
''' lands at 6, keylength at 7 and Help at 8.
''' </summary>
Module NAP_Client_Set_CSP
    '****************************************************
    'PURPOSE: INITIALIZE NETSH NAP CLIENT SET CSP DATA...
    '****************************************************
    Function InitializeNetshNAPClientSetCSPData() As MyCommandItemCollection
        ' Every filled-in parameter contributes, not only the selected one, because one command
        ' carries several parameters.
        InitializeNetshNAPClientSetCSPData.ExtractDataOfSelectedItemOnly = False
        ' No further list opens below these parameters.
        InitializeNetshNAPClientSetCSPData.IsEndOfBranch = True
        InitializeNetshNAPClientSetCSPData.CurrentlySelectedItemIndex = -1    'initialize
        '---
        Dim tmpItm As New MyCommandItem
        '---
        Dim itmIDX As Integer
        Dim sPos As Integer     'syntax position...
        '---
        itmIDX = -1     'This Variable's Initial Value Must Be Equal To -1 or Last Item Index, then always PLUS ONE
        sPos = 5    'Syntax Position [General Syntax Meaning]
        'SYNTAX => set csp name={"<name>"(*)} keylength={<keylength>(optional)}
        '---
        tmpItm = InitializeMyCommandItem()
        ' tmpItm is reused and reset just above. Without that, IsRequired or AutoQuote from the
        ' previous parameter would carry over.
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "CSP Name"
        tmpItm.Switch = "name="
        tmpItm.InputControlType = InputControlTypeEnum.TextBox
        tmpItm.IsRequired = True
        ' The name is quoted, matching name="<name>" in the syntax line.
        tmpItm.AutoQuote = True
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetCSPData.Item(itmIDX)
        InitializeNetshNAPClientSetCSPData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
        '---
        tmpItm = InitializeMyCommandItem()
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "Key Length"
        tmpItm.Switch = "keylength="
        tmpItm.InputControlType = InputControlTypeEnum.TextBox
        ' Key length is optional, so IsRequired and AutoQuote are left unset.
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetCSPData.Item(itmIDX)
        InitializeNetshNAPClientSetCSPData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
        '---
        Dim hlpItm As New MyCommandItem
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        hlpItm.Index = itmIDX     'IMPORTANT!!!
        hlpItm.DisplayName = "Help"
        ' Leaf lists use ? for help, while the menus above use the help keyword.
        hlpItm.Switch = "?"
        hlpItm.ExecuteOnDBLClick = True
        hlpItm.PermanentBgColor = globalHelpItemBackgroundColoR_     '(bgColor)
        hlpItm.IsHelpItem = True
        hlpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetCSPData.Item(itmIDX)
        InitializeNetshNAPClientSetCSPData.Item(itmIDX) = hlpItm    'IMPORTANT!!!
        '---
        '****************************************************
        InitializeNetshNAPClientSetCSPData.Count = itmIDX + 1     'Don't forget!
    End Function
End Module
