''' <summary>
''' Builds the command items for the WdsUtil get-multicasttransmission command: the shared /progress
''' and /verbose checkboxes, a required image name, an optional server, a fixed install image-type
''' checkbox, optional group and file names, a /show:clients checkbox and a closing help item. The
''' function fills its own result variable. Each item comes from InitializeMyCommandItem and is
''' appended with ReDim Preserve, so Index equals the array slot. The shared
''' globalNextSyntaxPosition_ is advanced once on entry; the later items take positions from a local
''' copy, and Count is set from the last index.
''' </summary>
Module WdsUtil_Get_MulticastTransmission

    ''' <summary>
    ''' Returns nine items, Index 0 to 8, ending with Help.
    ''' </summary>
    Function InitializeWdsUtilGetMulticastTransmissionData() As MyCommandItemCollection
        Dim dummyData As MyCommandItem


        InitializeWdsUtilGetMulticastTransmissionData.ExtractDataOfSelectedItemOnly = False
        InitializeWdsUtilGetMulticastTransmissionData.IsEndOfBranch = True
        InitializeWdsUtilGetMulticastTransmissionData.CurrentlySelectedItemIndex = -1

        dummyData = New MyCommandItem
        Dim dummyIndex As Integer = -1
        ' If the counter is G after this step, /image: gets G+3, /server: G+4, /imagetype:install
        ' G+5, /imagegroup: G+6, /filename: G+7, /show:clients G+8 and Help G+9.
        globalNextSyntaxPosition_ += 1

        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1
        'dataitem: /progress
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Display progress status"

        dummyData.Switch = "/progress"
        dummyData.SharedValuesGroupIndex = ValuesGroup.Progress
        dummyData.InputControlType = InputControlTypeEnum.CheckBox


        dummyData.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Fixed at 2, with /verbose at 3, independent of the counter.
        dummyData.SyntaxPosition = 2


        ReDim Preserve InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex)
        InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex) = dummyData

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/verbose"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Display verbose output"

        dummyData.Switch = "/verbose"
        dummyData.SharedValuesGroupIndex = ValuesGroup.Verbose
        dummyData.InputControlType = InputControlTypeEnum.CheckBox

        dummyData.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        dummyData.SyntaxPosition = 3

        ReDim Preserve InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex)
        InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex) = dummyData

        'next item....

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1

        'dataitem: "/image: <ImageName>"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Image name"

        dummyData.Switch = "/image:"
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        ' One of two required items here; the other is the /imagetype:install checkbox.
        dummyData.IsRequired = True
        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex)
        InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex) = dummyData

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/server: ServerName"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Server name "

        dummyData.Switch = "/server:"
        ' Carries the ServerName group id, as the /server: items of the other builders do.
        dummyData.SharedValuesGroupIndex = ValuesGroup.ServerName
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex)
        InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex) = dummyData


        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/imagetype: install"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Image Type"

        ' The value is written into the switch text itself, so this item is a checkbox with no
        ' text value rather than the Image Type combo of the get-image builder.
        dummyData.Switch = "/imagetype:install"
        dummyData.InputControlType = InputControlTypeEnum.CheckBox
        dummyData.IsReadOnly = True ' only installation images can be transmitted..
        dummyData.IsRequired = True
        dummyData.IsChecked = True ' only installation images can be transmitted..
        ' It is marked checked in both IsChecked and IsCheckedInListview, and together with
        ' IsReadOnly and IsRequired the item starts selected and is meant to stay so.
        dummyData.IsCheckedInListview = True

        ' Uses the group-3 colour of /progress and /verbose instead of the group-1 colour of the
        ' other items.
        dummyData.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition


        ReDim Preserve InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex)
        InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex) = dummyData


        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/imagegroup: <GroupName>"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Image Group name"

        dummyData.Switch = "/imagegroup:"
        ' Unlike the /imagegroup: item of the get-image builder, this one has no dependency policy
        ' naming /imagetype:install, as the type here is already fixed to install.
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition


        ReDim Preserve InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex)
        InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex) = dummyData

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/filename: <FileName>"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "file name"

        dummyData.Switch = "/filename:"
        dummyData.InputControlType = InputControlTypeEnum.TextBox
        ' The file name can be typed or picked in a file-open dialog; the item is optional.
        dummyData.BrowseDialogType = BrowseDialogTypeStruct.FileOpen

        dummyData.AutoQuote = True
        dummyData.ConcatenateTextValueToPrevText = True

        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition


        ReDim Preserve InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex)
        InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex) = dummyData

        dummyData = InitializeMyCommandItem()
        dummyIndex += 1

        currentSyntaxPosition += 1


        'dataitem: "/show: <clients>"
        dummyData.Index = dummyIndex
        dummyData.DisplayName = "Display information about client computers"

        ' Like /imagetype:install above, the value clients is part of the switch text, so a
        ' checkbox is enough.
        dummyData.Switch = "/show:clients"
        dummyData.InputControlType = InputControlTypeEnum.CheckBox


        dummyData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        dummyData.SyntaxPosition = currentSyntaxPosition


        ReDim Preserve InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex)
        InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex) = dummyData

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

        ReDim Preserve InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex)
        InitializeWdsUtilGetMulticastTransmissionData.Item(dummyIndex) = dummyData2

        ' The last index is 8, so Count is 9.
        InitializeWdsUtilGetMulticastTransmissionData.Count = dummyIndex + 1

        Return InitializeWdsUtilGetMulticastTransmissionData
    End Function
End Module
