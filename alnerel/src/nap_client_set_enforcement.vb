''' <summary>
''' Builds the parameter list for set enforcement: id at syntax position 6, admin at 7 and Help at
''' 8.
''' </summary>
Module NAP_Client_Set_Enforcement
    '****************************************************
    'PURPOSE: INITIALIZE NETSH NAP CLIENT SET ENFORCEMENT DATA...
    '****************************************************
    Function InitializeNetshNAPClientSetEnforcementData() As MyCommandItemCollection
        ' Both parameters can go into one command, so data is taken from every filled-in item.
        InitializeNetshNAPClientSetEnforcementData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshNAPClientSetEnforcementData.IsEndOfBranch = True
        InitializeNetshNAPClientSetEnforcementData.CurrentlySelectedItemIndex = -1    'initialize
        '---
        Dim tmpItm As New MyCommandItem
        '---
        Dim itmIDX As Integer
        Dim sPos As Integer     'syntax position...
        '---
        itmIDX = -1     'This Variable's Initial Value Must Be Equal To -1 or Last Item Index, then always PLUS ONE
        sPos = 5    'Syntax Position [General Syntax Meaning]
        'SYNTAX => set enforcement {id={<enforcement id>(*)} admin={enable(default)|disable} 
        '---
        tmpItm = InitializeMyCommandItem()
        itmIDX = itmIDX + 1       'increment by 1...
        ' Position is advanced before use, so the first parameter sits one past the base of 5.
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "ID"
        tmpItm.Switch = "id="
        tmpItm.InputControlType = InputControlTypeEnum.TextBox
        tmpItm.IsRequired = True
        tmpItm.AutoQuote = True
        ' The entered value is joined straight onto the switch text, giving id=<value>.
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetEnforcementData.Item(itmIDX)
        InitializeNetshNAPClientSetEnforcementData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
        '---
        tmpItm = InitializeMyCommandItem()
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        tmpItm.Index = itmIDX     'IMPORTANT!!!
        tmpItm.DisplayName = "Admin"
        tmpItm.Switch = "admin="
        tmpItm.InputControlType = InputControlTypeEnum.ComboBox
        ' This enable/disable list is also used by tracing state, so changing it changes both.
        tmpItm.ComboBoxItems = enableDisableCombo_
        tmpItm.ConcatenateTextValueToPrevText = True
        tmpItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_     '(bgColor)
        tmpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetEnforcementData.Item(itmIDX)
        InitializeNetshNAPClientSetEnforcementData.Item(itmIDX) = tmpItm    'IMPORTANT!!!
        '---
        Dim hlpItm As New MyCommandItem
        itmIDX = itmIDX + 1       'increment by 1...
        sPos = sPos + 1     'increment syntax position by 1...
        ' Index must match the array slot this item is stored in below.
        hlpItm.Index = itmIDX     'IMPORTANT!!!
        hlpItm.DisplayName = "Help"
        hlpItm.Switch = "?"
        hlpItm.ExecuteOnDBLClick = True
        hlpItm.PermanentBgColor = globalHelpItemBackgroundColoR_     '(bgColor)
        hlpItm.IsHelpItem = True
        hlpItm.SyntaxPosition = sPos
        ReDim Preserve InitializeNetshNAPClientSetEnforcementData.Item(itmIDX)
        InitializeNetshNAPClientSetEnforcementData.Item(itmIDX) = hlpItm    'IMPORTANT!!!
        '---
        '****************************************************
        InitializeNetshNAPClientSetEnforcementData.Count = itmIDX + 1     'Don't forget!
    End Function
End Module
