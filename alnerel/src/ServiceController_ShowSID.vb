Imports System.IO
Imports System.ComponentModel

''' <summary>
''' Builds the fields for showing a service's SID. It has only a required service name and Help,
''' with no Server Name item.
''' </summary>
Module ServiceController_ShowSID
    Function InitializeServiceControllerShowSIDData() As MyCommandItemCollection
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

        Dim iSyntaxPosition As Integer = globalNextSyntaxPosition_

        ' With no Server Name item, this is the only advance before the service name. With a
        ' global of 10, the service name gets 12, not 13 as in the other forms.
        iSyntaxPosition += 1


        tempMyCommandItem = InitializeMyCommandItem()     '  REQUIRED
        tempCmdItemIndex += 1
        iSyntaxPosition += 1

        ' The service name is index 0 here, not 1, because no Server Name item comes before it.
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

        ' Made with New rather than InitializeMyCommandItem, so it starts from the type's
        ' defaults.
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

        ' Two items with indexes 0 and 1. With a global of 10, the positions are 12 and 13.
        Return tempMyCommandItemCollection
    End Function
End Module
