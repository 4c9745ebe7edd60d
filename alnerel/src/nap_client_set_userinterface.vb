''' <summary>
''' Builds the parameter list for set user interface: title at 6, text at 7, image at 8 and Help at
''' 9.
''' </summary>
Module NAP_Client_Set_UserInterface
    '****************************************************
    'PURPOSE: INITIALIZE NETSH NAP CLIENT SET USER INERFACE DATA...
    '****************************************************
    Function InitializeNetshNAPClientSetUserInterfaceData() As MyCommandItemCollection
        InitializeNetshNAPClientSetUserInterfaceData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshNAPClientSetUserInterfaceData.IsEndOfBranch = True
        InitializeNetshNAPClientSetUserInterfaceData.CurrentlySelectedItemIndex = -1    'initialize
        '---
        Dim tmpItm As New MyCommandItem
        '---
        Dim itmIDX As Integer
        Dim sPos As Integer     'syntax position...
        '---
        itmIDX = -1     'This Variable's Initial Value Must Be Equal To -1 or Last Item Index, then always PLUS ONE
        sPos = 5    'Syntax Position [General Syntax Meaning]
        'SYNTAX => set user interface title={ <title> (*) } text={<text>(*)} image=<path> 
        '---
        tmpItm = InitializeMyCommandItem()
        ' tmpItm is reset before each parameter. This keeps BrowseDialogType, set only on image,
        ' from leaking into any parameter added after it.
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "Title"
        tmpItm.Switch = "title="
        tmpItm.InputControlType = InputControlTypeEnum.TextBox
        ' Title and text are both required and quoted. Image is optional.
        tmpItm.IsRequired = True
        tmpItm.AutoQuote = True
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetUserInterfaceData.Item(itmIDX)
        InitializeNetshNAPClientSetUserInterfaceData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
        '---
        tmpItm = InitializeMyCommandItem()
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "Descriptive Text"
        tmpItm.Switch = "text="
        tmpItm.InputControlType = InputControlTypeEnum.TextBox
        tmpItm.IsRequired = True
        tmpItm.AutoQuote = True
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetUserInterfaceData.Item(itmIDX)
        InitializeNetshNAPClientSetUserInterfaceData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
        '---
        tmpItm = InitializeMyCommandItem()
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "Image"
        tmpItm.Switch = "image="
        tmpItm.InputControlType = InputControlTypeEnum.TextBox
        ' The path can be picked through a file-open dialog as well as typed.
        tmpItm.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ' Quoting keeps a path that contains spaces together as one value in the command line.
        tmpItm.AutoQuote = True
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetUserInterfaceData.Item(itmIDX)
        InitializeNetshNAPClientSetUserInterfaceData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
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
        ReDim Preserve InitializeNetshNAPClientSetUserInterfaceData.Item(itmIDX)
        InitializeNetshNAPClientSetUserInterfaceData.Item(itmIDX) = hlpItm    'IMPORTANT!!!
        '---
        '****************************************************
        InitializeNetshNAPClientSetUserInterfaceData.Count = itmIDX + 1     'Don't forget!
    End Function

End Module
