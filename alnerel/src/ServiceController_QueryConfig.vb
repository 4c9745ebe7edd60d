Imports System.IO
Imports System.ComponentModel
Imports System.Drawing

''' <summary>
''' Builds the fields for reading one service's configuration: Server Name, a required service name,
''' buffer size, then Help.
''' </summary>
Module ServiceController_QueryConfig
    Function InitializeServiceControllerQueryConfigData() As MyCommandItemCollection
        Dim tempMyCommandItemCollection As MyCommandItemCollection = New MyCommandItemCollection

        tempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        tempMyCommandItemCollection.IsEndOfBranch = True   '...In other words, a "leaf" (e.g. cannot spring tenure into another branch)
        tempMyCommandItemCollection.CurrentlySelectedItemIndex = -1     '  No item has been selected between applications startups

        Dim tempMyCommandItem As MyCommandItem = New MyCommandItem        '  ...Create a temporary  MyCommandItem variable that will shortly be 
        '  copied to one of the MyCommandItem variables in 
        '  '...'CommandItemCollection.Item() array of MyCommandItem variables.
        Dim tempCmdItemIndex As Integer = -1            '  ...Initialize variable to specify the Index property,
        '  and thus the array position, of the item being collected

        globalNextSyntaxPosition_ -= 2 '...For "SC" 

        ' Starts from the shared global, which has already been lowered by 2. Every call lowers it
        ' by 2 again.
        Dim iSyntaxPosition As Integer = globalNextSyntaxPosition_
        tempMyCommandItem = InitializeMyCommandItem()     '  REQUIRED
        tempCmdItemIndex += 1
        iSyntaxPosition += 1

        tempMyCommandItem.Index = tempCmdItemIndex
        tempMyCommandItem.DisplayName = "Server Name"
        tempMyCommandItem.SharedValuesGroupIndex = 57
        tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox   'Use TextBox for string data entry
        tempMyCommandItem.AutoQuote = True      ' server name
        tempMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_  ' REQUIRED!        
        tempMyCommandItem.SyntaxPosition = iSyntaxPosition
        With tempMyCommandItemCollection
            ReDim Preserve .Item(tempCmdItemIndex)
            .Item(tempCmdItemIndex) = tempMyCommandItem
        End With

        ' Skips one position. With a global of 10, Server Name gets 11 and service name gets 13.
        iSyntaxPosition += 1
        tempMyCommandItem = InitializeMyCommandItem()     '  REQUIRED
        tempCmdItemIndex += 1
        iSyntaxPosition += 1

        tempMyCommandItem.Index = tempCmdItemIndex
        tempMyCommandItem.DisplayName = "service name"
        tempMyCommandItem.SharedValuesGroupIndex = 58
        tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox   'Use TextBox for string data entry
        tempMyCommandItem.IsRequired = True
        tempMyCommandItem.AutoQuote = True      ' service name
        tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_  ' REQUIRED!        
        tempMyCommandItem.SyntaxPosition = iSyntaxPosition
        With tempMyCommandItemCollection
            ReDim Preserve .Item(tempCmdItemIndex)
            .Item(tempCmdItemIndex) = tempMyCommandItem
        End With

        tempMyCommandItem = InitializeMyCommandItem()     '  REQUIRED
        tempCmdItemIndex += 1
        iSyntaxPosition += 1
        tempMyCommandItem.Index = tempCmdItemIndex
        tempMyCommandItem.DisplayName = "buffer Size (Bytes)"
        ' No Switch is set here, unlike the bufsize= field on the query form.
        tempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempMyCommandItem.AutoQuote = True
        tempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_  ' REQUIRED!        
        tempMyCommandItem.SyntaxPosition = iSyntaxPosition
        With tempMyCommandItemCollection
            ReDim Preserve .Item(tempCmdItemIndex)
            .Item(tempCmdItemIndex) = tempMyCommandItem
        End With

        ' The Help item is made with New rather than InitializeMyCommandItem, so it starts from
        ' the type's own defaults. IsHelpItem and the help colour set it apart.
        Dim tempMyCommandHelpItem As MyCommandItem = New MyCommandItem    '  REQUIRED                    
        tempCmdItemIndex += 1
        iSyntaxPosition += 1
        tempMyCommandHelpItem.Index = tempCmdItemIndex
        tempMyCommandHelpItem.DisplayName = "Help"
        tempMyCommandHelpItem.ExecuteOnDBLClick = True
        tempMyCommandHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_  ' * - REQUIRED!
        tempMyCommandHelpItem.IsHelpItem = True
        tempMyCommandHelpItem.SyntaxPosition = iSyntaxPosition
        With tempMyCommandItemCollection
            ReDim Preserve .Item(tempCmdItemIndex)
            .Item(tempCmdItemIndex) = tempMyCommandHelpItem
        End With


        '  REQUIRED STATEMENTS

        tempMyCommandItemCollection.Count = tempCmdItemIndex + 1

        ' Four items with indexes 0 to 3. With a global of 10, the positions are 11, 13, 14 and
        ' 15.
        Return tempMyCommandItemCollection
    End Function
End Module
