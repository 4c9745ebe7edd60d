''' <summary>
''' Builds the command items for the WdsUtil get-namespace command: a required /namespace: name, an
''' optional /server: name, a /show:clients checkbox and a closing help item. Unlike the other
''' builders, it has no /progress or /verbose items, so no item has a fixed position of 2 or 3. Like
''' them, it fills its own result variable, appends each item with ReDim Preserve so that Index
''' matches its slot, advances globalNextSyntaxPosition_ once, and sets Count last.
''' </summary>
Module WdsUtil_Get_Namespace

    ''' <summary>
    ''' Returns four items, Index 0 to 3: /namespace:, /server:, /show:clients and Help.
    ''' </summary>
    Function InitializeWdsUtilGetNamespaceData() As MyCommandItemCollection
        Dim dummyData As MyCommandItem


        InitializeWdsUtilGetNamespaceData.ExtractDataOfSelectedItemOnly = False
        InitializeWdsUtilGetNamespaceData.IsEndOfBranch = True
        InitializeWdsUtilGetNamespaceData.CurrentlySelectedItemIndex = -1

        dummyData = New MyCommandItem
        Dim dummyIndex As Integer = -1
        ' If the counter is G after this step, /namespace: gets G+1, /server: G+2, /show:clients
        ' G+3 and Help G+4.
        globalNextSyntaxPosition_ += 1

        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1

        'dataitem: "/namespace:" 
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Name space name"

        dummyData.Switch = "/namespace:"
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        ' The only required item here, and the first in the list, at index 0.
        dummyData.IsRequired = True
        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetNamespaceData.Item(dummyIndex)
        InitializeWdsUtilGetNamespaceData.Item(dummyIndex) = dummyData

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        ' The trailing note on this line labels the /server: item that follows.
        currentSyntaxPosition += 1        'dataitem: "/server: ServerName"

        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Server name "

        dummyData.Switch = "/server:"
        dummyData.SharedValuesGroupIndex = ValuesGroup.ServerName
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition


        ReDim Preserve InitializeWdsUtilGetNamespaceData.Item(dummyIndex)
        InitializeWdsUtilGetNamespaceData.Item(dummyIndex) = dummyData


        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1

        'dataitem: "/show: <clients>"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Display information about client computers"

        ' The value clients is part of the switch text, so the item is a checkbox and carries no
        ' text value.
        dummyData.Switch = "/show:clients"
        dummyData.InputControlType = InputControlTypeEnum.CheckBox


        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition


        ReDim Preserve InitializeWdsUtilGetNamespaceData.Item(dummyIndex)
        InitializeWdsUtilGetNamespaceData.Item(dummyIndex) = dummyData

        'next item...
        Dim dummyData2 As New MyCommandItem
        dummyIndex += 1

        currentSyntaxPosition += 1

        dummyData2.Index = dummyIndex
        dummyData2.DisplayName = "Help"
        dummyData2.Switch = "/?"
        dummyData2.ExecuteOnDBLClick = True
        dummyData2.PermanentBgColor = globalHelpItemBackgroundColoR_
        dummyData2.IsHelpItem = True
        dummyData2.SyntaxPosition = currentSyntaxPosition ' won't be in command line

        ReDim Preserve InitializeWdsUtilGetNamespaceData.Item(dummyIndex)
        InitializeWdsUtilGetNamespaceData.Item(dummyIndex) = dummyData2

        ' The last index is 3, so Count is 4.
        InitializeWdsUtilGetNamespaceData.Count = dummyIndex + 1

        Return InitializeWdsUtilGetNamespaceData
    End Function
End Module
