''' <summary>
''' Builds the parameter list for set server: group at 6, url at 7, processingorder at 8 and Help at
''' 9.
''' </summary>
Module Netsh_NAP_Client_Set_Server
    '****************************************************
    'PURPOSE: INITIALIZE NETSH NAP CLIENT SET SERVER DATA...
    '****************************************************
    Function InitializeNetshNAPClientSetServerData() As MyCommandItemCollection
        ' Every filled-in parameter is taken, not only the selected one.
        InitializeNetshNAPClientSetServerData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshNAPClientSetServerData.IsEndOfBranch = True
        InitializeNetshNAPClientSetServerData.CurrentlySelectedItemIndex = -1    'initialize
        '---
        Dim tmpItm As New MyCommandItem
        '---
        Dim itmIDX As Integer
        Dim sPos As Integer     'syntax position...
        '---
        itmIDX = -1     'This Variable's Initial Value Must Be Equal To -1 or Last Item Index, then always PLUS ONE
        sPos = 5    'Syntax Position [General Syntax Meaning]
        'SYNTAX => set server {group={<server group name>(*)} url=<url>(*) processingorder=
        '---
        tmpItm = InitializeMyCommandItem()
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "Group Name"
        tmpItm.Switch = "group="
        tmpItm.InputControlType = InputControlTypeEnum.TextBox
        ' Group and url are both required. Processingorder is optional.
        tmpItm.IsRequired = True
        tmpItm.AutoQuote = True
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetServerData.Item(itmIDX)
        InitializeNetshNAPClientSetServerData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
        '---
        tmpItm = InitializeMyCommandItem()
        ' Index and syntax position advance together. Inserting a parameter here shifts url,
        ' processingorder and Help by one in both.
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "URL"
        tmpItm.Switch = "url="
        tmpItm.InputControlType = InputControlTypeEnum.TextBox
        ' Url is required but, unlike group, is not auto-quoted, so its value goes in as entered.
        tmpItm.IsRequired = True
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetServerData.Item(itmIDX)
        InitializeNetshNAPClientSetServerData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
        '---
        tmpItm = InitializeMyCommandItem()
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "Processing Order"
        tmpItm.Switch = "processingorder="
        tmpItm.InputControlType = InputControlTypeEnum.TextBox
        ' Processingorder is neither required nor quoted.
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetServerData.Item(itmIDX)
        InitializeNetshNAPClientSetServerData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
        '---
        Dim hlpItm As New MyCommandItem
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        hlpItm.Index = itmIDX     'IMPORTANT!!!
        hlpItm.DisplayName = "Help"
        hlpItm.Switch = "?"
        hlpItm.ExecuteOnDBLClick = True
        hlpItm.PermanentBgColor = globalHelpItemBackgroundColoR_     '(bgColor)
        hlpItm.IsHelpItem = True
        hlpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetServerData.Item(itmIDX)
        InitializeNetshNAPClientSetServerData.Item(itmIDX) = hlpItm    'IMPORTANT!!!
        '---
        '****************************************************
        InitializeNetshNAPClientSetServerData.Count = itmIDX + 1     'Don't forget!
    End Function


End Module
