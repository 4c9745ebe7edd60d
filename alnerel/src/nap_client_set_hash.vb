''' <summary>
''' Builds the parameter list for set hash: oid at position 6 and Help at 7.
''' </summary>
Module NAP_Client_Set_Hash
    '****************************************************
    'PURPOSE: INITIALIZE NETSH NAP CLIENT SET Hash DATA...
    '****************************************************
    Function InitializeNetshNAPClientSetHashData() As MyCommandItemCollection
        InitializeNetshNAPClientSetHashData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshNAPClientSetHashData.IsEndOfBranch = True
        InitializeNetshNAPClientSetHashData.CurrentlySelectedItemIndex = -1    'initialize
        '---
        Dim tmpItm As New MyCommandItem
        '---
        Dim itmIDX As Integer
        Dim sPos As Integer     'syntax position...
        '---
        itmIDX = -1     'This Variable's Initial Value Must Be Equal To -1 or Last Item Index, then always PLUS ONE
        sPos = 5    'Syntax Position [General Syntax Meaning]
        'SYNTAX=>  set hash {oid={OID of the hash algorithm}(*)}
        '---
        tmpItm = InitializeMyCommandItem()
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "OID"
        tmpItm.Switch = "oid="
        tmpItm.InputControlType = InputControlTypeEnum.TextBox
        ' oid is the sole parameter of this command and is marked required.
        tmpItm.IsRequired = True
        tmpItm.AutoQuote = True
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ' ReDim Preserve keeps the items already stored while adding one slot at the end.
        ReDim Preserve InitializeNetshNAPClientSetHashData.Item(itmIDX)
        InitializeNetshNAPClientSetHashData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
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
        ReDim Preserve InitializeNetshNAPClientSetHashData.Item(itmIDX)
        ' Help is stored after the parameters, so in this list it always takes the highest index
        ' and syntax position.
        InitializeNetshNAPClientSetHashData.Item(itmIDX) = hlpItm    'IMPORTANT!!!
        '---
        '****************************************************
        InitializeNetshNAPClientSetHashData.Count = itmIDX + 1     'Don't forget!
    End Function
End Module
