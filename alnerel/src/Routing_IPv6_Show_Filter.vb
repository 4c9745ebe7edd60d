Option Strict Off
Option Explicit On
Module Routing_IPv6_Show_Filter
	
    ''' <summary>
    ''' Leaf for "netsh routing ipv6 show filter". It holds only the interface name and help.
    ''' </summary>
    Function InitializeNetshRoutingIPv6ShowFilterData() As MyCommandItemCollection
        Dim Cntr As Integer
        Dim NextSyntaxPosition As Integer
        Dim MyItems As MyCommandItemCollection

        Cntr = -1
        MyItems.ExtractDataOfSelectedItemOnly = False
        MyItems.IsEndOfBranch = True
        MyItems.CurrentlySelectedItemIndex = -1

        ' These extra lines below are required only if you arrange the text boxes
        ' into GroupBox controls by selective addition of their colors
        ' using the command: globalItemGroup_X_BackgroundColoR_ = "ColorString"
        ' Otherwise it is completely optional. If you put all controls into just one
        ' group you won't need these extra lines and the globalNextSyntaxPosition_
        ' incrementing by 1 in the begining of the function below as well.

        Dim MyItemAt0 As MyCommandItem

        globalNextSyntaxPosition_ += 1
        ' With the global at g after the increment, the name field takes g+1 and help takes g+2.
        NextSyntaxPosition = globalNextSyntaxPosition_


        MyItemAt0 = InitializeMyCommandItem()
        Cntr += 1
        NextSyntaxPosition += 1

        MyItemAt0.Index = Cntr
        MyItemAt0.DisplayName = "Interface Name"
        MyItemAt0.Switch = "name="
        MyItemAt0.SharedValuesGroupIndex = 43
        MyItemAt0.InputControlType = InputControlTypeEnum.TextBox
        MyItemAt0.BrowseDialogType = BrowseDialogTypeStruct.NicName
        ' The name is required here, while the show persistentroute list leaves the same field
        ' optional.
        MyItemAt0.IsRequired = True
        MyItemAt0.AutoQuote = True
        MyItemAt0.ConcatenateTextValueToPrevText = True
        MyItemAt0.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        MyItemAt0.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve MyItems.Item(Cntr)
        MyItems.Item(Cntr) = MyItemAt0


        'Help option
        Dim myItem As MyCommandItem = New MyCommandItem
        Cntr += 1
        NextSyntaxPosition += 1

        myItem.Index = Cntr
        myItem.DisplayName = "Help"
        myItem.Switch = "?"
        myItem.ExecuteOnDBLClick = True
        myItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myItem.IsHelpItem = True
        myItem.SyntaxPosition = NextSyntaxPosition

        ReDim Preserve MyItems.Item(Cntr)
        MyItems.Item(Cntr) = myItem

        ' Two items, indexes 0 and 1, so Count is 2.
        MyItems.Count = Cntr + 1
        InitializeNetshRoutingIPv6ShowFilterData = MyItems
    End Function
End Module
