' Builds the command-item trees for the "remove image", "remove image group" and "remove multicast
' transmission" branches of a wdsutil command builder, as MyCommandItemCollection values that
' other code walks and renders. InitializeWdsUtilRemoveImageData creates a two-entry branch whose
' entries each hold a leaf collection from the boot-image or installation-image builder. Every
' leaf builder reads and advances the shared globalNextSyntaxPosition_ once, then numbers its own
' items from a local copy. Call order therefore matters: the syntax positions a leaf receives
' depend on the counter's value when it is built.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Runtime.CompilerServices

#Region "wdsutil"

Module WdsUtil_Remove_Image

    ''' <summary>
    ''' Returns the selector for the image type to remove: entry 0 leads to the boot-image leaf and
    ''' entry 1 to the installation-image leaf, with ExtractDataOfSelectedItemOnly set so only the
    ''' chosen entry's data is taken.
    ''' </summary>
    Public Function InitializeWdsUtilRemoveImageData() As MyCommandItemCollection
        Dim Commands As New MyCommandItemCollection
        With Commands
            .ExtractDataOfSelectedItemOnly = True
            ' -1 means no entry is selected yet, because valid entries start at index 0.
            .CurrentlySelectedItemIndex = -1
        End With
        ' k starts at -1 and is incremented before each entry, so the entries land at indexes 0
        ' and 1 and match their Index fields.
        Dim k As Integer = -1
        Dim s As Integer
        ' Reserves one position for this branch level; s keeps that value so both sibling entries
        ' can be tied to the same position.
        globalNextSyntaxPosition_ += 1
        s = globalNextSyntaxPosition_
        k += 1
        globalNextSyntaxPosition_ = s

        ' The Item array is grown one slot at a time, and Preserve keeps entries already written.
        ReDim Preserve Commands.Item(k)

        Commands.Item(k).DisplayName = "boot image"
        Commands.Item(k).FullName = ""
        ' Both entries get the same SyntaxPosition s because they are alternatives for one slot in
        ' the command line, not consecutive arguments.
        Commands.Item(k).SyntaxPosition = s
        Commands.Item(k).Index = k
        ' Building the child collection advances globalNextSyntaxPosition_ by one inside the child
        ' builder, so the global no longer equals s after this call.
        Commands.Item(k).SubCommandsCollection = InitializeWdsUtilRemoveImageBootImageData()

        k += 1
        ' Resetting the global to s before building the second child makes both children start
        ' from the same base; for example, with s = 5 each child raises the counter to 6 and
        ' numbers its own items from there.
        globalNextSyntaxPosition_ = s
        ReDim Preserve Commands.Item(k)
        Commands.Item(k).DisplayName = "install image"
        ' Only this entry carries a FullName; the boot entry leaves it empty.
        Commands.Item(k).FullName = "installation image"
        Commands.Item(k).SyntaxPosition = s
        Commands.Item(k).Index = k
        Commands.Item(k).SubCommandsCollection = WdsUtil_Remove_Image_InstallationImage.InitializeWdsUtilRemoveImageInstallationImageData()
        ' Count is set once at the end to k + 1, the number of filled slots, rather than being
        ' kept in step during the build.
        Commands.Count = k + 1
        Return Commands
    End Function

End Module

Module WdsUtil_Remove_Image_BootImage

    ''' <summary>
    ''' Returns the leaf for removing a boot image: progress, verbose, image name, server, fixed
    ''' image type, architecture, file name and help, marked IsEndOfBranch so there is nothing below
    ''' it.
    ''' </summary>
    Public Function InitializeWdsUtilRemoveImageBootImageData() As MyCommandItemCollection

        Dim Commands As New MyCommandItemCollection
        With Commands
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim es As New MyCommandItem
        ' es_Index starts at -1 and is incremented before each item, so items fill slots 0 upward
        ' with no gap.
        Dim es_Index As Integer = -1
        ' Advances the shared counter once for this leaf; items after that use only the local
        ' es_SyntaxPosition, so the global moves by exactly one however many items are added.
        globalNextSyntaxPosition_ += 1
        Dim es_SyntaxPosition As Integer = globalNextSyntaxPosition_


        ' Every property set inside this block writes to es, which is refilled by
        ' InitializeMyCommandItem at the top of each item and then stored into the array.
        With es

            es = InitializeMyCommandItem()
            es_Index += 1
            ' The local position is advanced for every item, including the ones below that
            ' hard-code their SyntaxPosition, so later items keep their offsets.
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Display progress status"
            .Switch = "/progress"
            ' The same SharedValuesGroupIndex (65 for /progress, 66 for /verbose, 67 for /server:)
            ' is used for that switch in every leaf in this module, which ties the matching items
            ' in different branches to one group.
            .SharedValuesGroupIndex = 65
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' Progress and verbose take fixed positions 2 and 3 instead of the running value; for
            ' example, with a starting value of 5 this item advances the local counter to 6 but is
            ' still placed at 2.
            .SyntaxPosition = 2
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Display verbose output"
            .Switch = "/verbose"
            .SharedValuesGroupIndex = 66
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 3
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es


            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Image name"
            .Switch = "/image:"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Image name is the one required free-text field here; AutoQuote and
            ' ConcatenateTextValueToPrevText govern how its typed text is joined to the /image:
            ' switch.
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' With a starting value of 5, this third item reaches 8, since progress and verbose
            ' already advanced the local counter to 6 and 7.
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es


            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "server name"
            .Switch = "/server:"
            .SharedValuesGroupIndex = 67
            .InputControlType = InputControlTypeEnum.TextBox
            ' The server name is optional, unlike the image name, yet it is formatted the same
            ' way.
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Image Type"
            .Switch = "/imagetype:boot"
            .InputControlType = InputControlTypeEnum.CheckBox
            ' Read-only, required and pre-checked in both the item and the list view, so this
            ' leaf's image type is fixed to boot.
            .IsReadOnly = True
            .IsRequired = True
            .IsChecked = True
            .IsCheckedInListview = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Image Architecture"
            .Switch = "/architecture:"
            ' The dependency entry refers to the /imagetype:boot switch set just above.
            .DependencyPolicies = "/imagetype:boot^13~2"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .IsRequired = True


            ' The first call, whose result is discarded, runs before the entries are added; each
            ' entry then takes its index from a fresh IncrementComboIndex(False, False) call, so
            ' the order of these lines decides which value each entry receives.
            IncrementComboIndex(True, True)
            ' Each call adds a display text and a value to .ComboBoxItems; here the two strings
            ' differ only for IA64, whose value is lowercase.
            SetComboBoxData(.ComboBoxItems, "x86", "x86", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "IA64", "ia64", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "x64", "x64", IncrementComboIndex(False, False))

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "image file name"
            .Switch = "/filename:"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Gives the file-name text box a file-open browse dialog in addition to typed input.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            ' command help button
            Dim es_ As New MyCommandItem
            ' The help item is built with New rather than InitializeMyCommandItem, so any field
            ' not set here keeps what New MyCommandItem gives instead of the values
            ' InitializeMyCommandItem assigns.
            es_Index += 1
            es_SyntaxPosition += 1
            es_.Index = es_Index
            es_.DisplayName = "Help"
            es_.Switch = "/?"
            ' ExecuteOnDBLClick and IsHelpItem mark this as the /? entry, placed last with the
            ' next local position.
            es_.ExecuteOnDBLClick = True
            es_.PermanentBgColor = globalHelpItemBackgroundColoR_
            es_.IsHelpItem = True
            es_.SyntaxPosition = es_SyntaxPosition

            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es_
            ' Count follows the last index written, which is the help item, so every item above is
            ' counted.
            Commands.Count = es_Index + 1

        End With

        Return Commands

    End Function

End Module

Module WdsUtil_Remove_Image_InstallationImage

    ''' <summary>
    ''' Returns the leaf for removing an installation image; it matches the boot-image leaf except
    ''' that the fixed type is install and the architecture combo box is replaced by an optional
    ''' image group name.
    ''' </summary>
    Public Function InitializeWdsUtilRemoveImageInstallationImageData() As MyCommandItemCollection

        Dim Commands As New MyCommandItemCollection
        With Commands
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim es As New MyCommandItem
        Dim es_Index As Integer = -1
        ' As in the other leaves, this moves the global counter by one; the parent resets the
        ' counter before calling this builder, so both image-type leaves share the same base.
        globalNextSyntaxPosition_ += 1
        Dim es_SyntaxPosition As Integer = globalNextSyntaxPosition_


        With es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Display progress status"
            .Switch = "/progress"
            .SharedValuesGroupIndex = 65
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' Fixed at 2, as in every leaf in this module, even though the local counter has
            ' already moved on.
            .SyntaxPosition = 2
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Display verbose output"
            .Switch = "/verbose"
            .SharedValuesGroupIndex = 66
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 3
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es


            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Image name"
            .Switch = "/image:"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es


            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "server name"
            .Switch = "/server:"
            .SharedValuesGroupIndex = 67
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Image Type"
            ' The install image type is fixed by the same read-only, required and checked flags
            ' used for the boot leaf.
            .Switch = "/imagetype:install"
            .InputControlType = InputControlTypeEnum.CheckBox
            .IsReadOnly = True
            .IsRequired = True
            .IsChecked = True
            .IsCheckedInListview = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Image Group name"
            ' The image group here is optional, as no IsRequired is set, while the image-group
            ' removal leaf below requires it.
            .Switch = "/imagegroup:"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "image file name"
            .Switch = "/filename:"
            .InputControlType = InputControlTypeEnum.TextBox
            ' A file-open browse dialog is offered next to the typed file name, as in the boot
            ' leaf.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            ' command help button
            Dim es_ As New MyCommandItem
            es_Index += 1
            es_SyntaxPosition += 1
            es_.Index = es_Index
            es_.DisplayName = "Help"
            es_.Switch = "/?"
            es_.ExecuteOnDBLClick = True
            es_.PermanentBgColor = globalHelpItemBackgroundColoR_
            es_.IsHelpItem = True
            es_.SyntaxPosition = es_SyntaxPosition

            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es_
            ' Count covers all eight items, the help item included.
            Commands.Count = es_Index + 1

        End With

        Return Commands

    End Function

End Module

Module WdsUtil_Remove_ImageGroup

    ''' <summary>
    ''' Returns the leaf for removing an image group; it has no image-name or image-type items, so
    ''' the group name is the only required field besides the shared progress, verbose and server
    ''' options.
    ''' </summary>
    Public Function InitializeWdsUtilRemoveImageGroupData() As MyCommandItemCollection

        Dim Commands As New MyCommandItemCollection
        With Commands
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim es As New MyCommandItem
        Dim es_Index As Integer = -1
        globalNextSyntaxPosition_ += 1
        ' The starting position comes from the shared counter, so it depends on how many leaves
        ' were built before this one.
        Dim es_SyntaxPosition As Integer = globalNextSyntaxPosition_


        With es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Display progress status"
            .Switch = "/progress"
            .SharedValuesGroupIndex = 65
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 2
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Display verbose output"
            .Switch = "/verbose"
            .SharedValuesGroupIndex = 66
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 3
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es


            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Image Group name"
            .Switch = "/imagegroup:"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Required here because the group name is the single object this leaf acts on.
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' With a starting value of P, the group name ends at P + 3 and the server name at P +
            ' 4, because the two fixed-position items still advance the local counter.
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es


            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "server name"
            .Switch = "/server:"
            .SharedValuesGroupIndex = 67
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es


            ' command help button
            Dim es_ As New MyCommandItem
            ' The help item again takes the next local position, P + 5 in the example above.
            es_Index += 1
            es_SyntaxPosition += 1
            es_.Index = es_Index
            es_.DisplayName = "Help"
            es_.Switch = "/?"
            es_.ExecuteOnDBLClick = True
            es_.PermanentBgColor = globalHelpItemBackgroundColoR_
            es_.IsHelpItem = True
            es_.SyntaxPosition = es_SyntaxPosition

            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es_
            ' Count is five: progress, verbose, group name, server and help.
            Commands.Count = es_Index + 1

        End With

        Return Commands

    End Function

End Module

Module WdsUtil_Remove_MtcstTrans

    ''' <summary>
    ''' Returns the leaf for removing a multicast transmission; it repeats the installation-image
    ''' item set, with the install image type fixed, and adds a /force check box before the help
    ''' item.
    ''' </summary>
    Public Function InitializeWdsUtilRemoveMtcstTransData() As MyCommandItemCollection

        Dim Commands As New MyCommandItemCollection
        With Commands
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim es As New MyCommandItem
        Dim es_Index As Integer = -1
        ' Moves the shared counter by one, like every other leaf builder in this module.
        globalNextSyntaxPosition_ += 1
        Dim es_SyntaxPosition As Integer = globalNextSyntaxPosition_


        With es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Display progress status"
            .Switch = "/progress"
            .SharedValuesGroupIndex = 65
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 2
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Display verbose output"
            .Switch = "/verbose"
            .SharedValuesGroupIndex = 66
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 3
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es


            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Image name"
            .Switch = "/image:"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es


            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "server name"
            .Switch = "/server:"
            .SharedValuesGroupIndex = 67
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Image Type"
            ' The type is fixed to install, as in the installation-image leaf, and is set
            ' read-only and pre-checked.
            .Switch = "/imagetype:install"
            .InputControlType = InputControlTypeEnum.CheckBox
            .IsReadOnly = True
            .IsRequired = True
            .IsChecked = True
            .IsCheckedInListview = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "Image Group name"
            ' The image group is optional here, matching the installation-image leaf.
            .Switch = "/imagegroup:"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            .DisplayName = "image file name"
            .Switch = "/filename:"
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            ' This /force item is the only one that sets none of the shared group, required or
            ' AutoQuote flags; it is a plain check box that takes the next local position.
            es = InitializeMyCommandItem()
            es_Index += 1
            es_SyntaxPosition += 1
            .Index = es_Index
            ' Its position falls after the file name and before help, so it follows the file-name
            ' item in the local numbering.
            .DisplayName = "Remove and terminate all clients"
            .Switch = "/force"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = es_SyntaxPosition
            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es

            ' command help button
            Dim es_ As New MyCommandItem
            ' Help takes the position after /force, and its index is the last one in this leaf.
            es_Index += 1
            es_SyntaxPosition += 1
            es_.Index = es_Index
            es_.DisplayName = "Help"
            es_.Switch = "/?"
            es_.ExecuteOnDBLClick = True
            es_.PermanentBgColor = globalHelpItemBackgroundColoR_
            es_.IsHelpItem = True
            es_.SyntaxPosition = es_SyntaxPosition

            ReDim Preserve Commands.Item(es_Index)
            Commands.Item(es_Index) = es_
            ' Count covers nine items, one more than the installation-image leaf because of
            ' /force.
            Commands.Count = es_Index + 1

        End With

        Return Commands

    End Function

End Module

#End Region
