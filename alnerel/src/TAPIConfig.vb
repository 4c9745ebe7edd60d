' Builds the menu tree for the TAPI directory partition command: a top level of six subcommands
' plus help, each subcommand holding a sub-collection from its own initializer, and three of those
' leaf collections (remove, remove SCP and show). The top level takes one slot on
' globalNextSyntaxPosition_ and resets the counter to that slot before each sub-initializer runs,
' so every subcommand branch starts numbering from the same base. Each leaf raises the global
' counter by one and numbers its own items in a local copy, leaving the counter one step higher
' after each leaf.
Option Strict On
Option Explicit On
Option Compare Binary

Module TAPIConfig
    Friend Function InitializeTAPIConfigData() As MyCommandItemCollection
        InitializeTAPIConfigData = New MyCommandItemCollection
        Dim element As Integer
        With InitializeTAPIConfigData

            ' This is set True at this level and False in the leaves below.
            ' CurrentlySelectedItemIndex -1 lies outside the zero-based item range, so no
            ' subcommand starts selected.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            'Initialize every element
            element = -1

            globalNextSyntaxPosition_ += 1
            ' All top-level entries take this same position, one shared slot for whichever
            ' subcommand is picked.
            Dim myCurrentSyntaxPosit As Integer = globalNextSyntaxPosition_

            'install
            element += 1
            ' The reset comes before every sub-initializer because each leaf raises the counter by
            ' one. With the counter at 10 on entry, the base is 11, every leaf raises it to 12 and
            ' numbers its first option 13. Without the reset, the remove options would start at
            ' 14, and each later branch would start higher still.
            globalNextSyntaxPosition_ = myCurrentSyntaxPosit
            ' Fields are written straight onto the newly grown array element, unlike the leaf
            ' modules, which fill a separate item and then assign it.
            ReDim Preserve .Item(element)
            .Item(element).DisplayName = "install"
            .Item(element).FullName = "Create a TAPI application directory partition"
            .Item(element).SyntaxPosition = myCurrentSyntaxPosit
            .Item(element).Switch = "install"
            .Item(element).Index = element
            ' The sub-collection is built inside this block, so the order of these blocks is also
            ' the order in which the shared counter is touched.
            .Item(element).SubCommandsCollection = TAPIConfig_Install.InitializeTAPIConfigInstallData()

            'remove
            element += 1
            globalNextSyntaxPosition_ = myCurrentSyntaxPosit
            ReDim Preserve .Item(element)
            .Item(element).DisplayName = "remove"
            .Item(element).FullName = "Remove a TAPI application directory partition"
            .Item(element).SyntaxPosition = myCurrentSyntaxPosit
            .Item(element).Switch = "remove"
            .Item(element).Index = element
            .Item(element).SubCommandsCollection = TAPIConfig_Remove.InitializeTAPIConfigRemoveData()

            'publishscp
            element += 1
            globalNextSyntaxPosition_ = myCurrentSyntaxPosit
            ReDim Preserve .Item(element)
            .Item(element).DisplayName = "publish SCP"
            .Item(element).FullName = "Create a service connection point to publish a TAPI application directory partition"
            .Item(element).SyntaxPosition = myCurrentSyntaxPosit
            .Item(element).Switch = "publishscp"
            .Item(element).Index = element
            .Item(element).SubCommandsCollection = TAPIConfig_PublishSCP.InitializeTAPIConfigPublishSCPData()

            'removescp
            element += 1
            globalNextSyntaxPosition_ = myCurrentSyntaxPosit
            ReDim Preserve .Item(element)
            .Item(element).DisplayName = "remove SCP"
            .Item(element).FullName = "Remove a service connection point for a TAPI application directory partition"
            .Item(element).SyntaxPosition = myCurrentSyntaxPosit
            .Item(element).Switch = "removescp"
            .Item(element).Index = element
            .Item(element).SubCommandsCollection = TAPIConfig_RemoveSCP.InitializeTAPIConfigRemoveSCPData()

            'show
            element += 1
            globalNextSyntaxPosition_ = myCurrentSyntaxPosit
            ReDim Preserve .Item(element)
            .Item(element).DisplayName = "show"
            .Item(element).FullName = "Display the names and locations of the TAPI application directory partitions in the domain"
            .Item(element).SyntaxPosition = myCurrentSyntaxPosit
            .Item(element).Switch = "show"
            .Item(element).Index = element
            ' Of the six subcommands only show runs on double-click, and its leaf marks none of
            ' its options as required.
            .Item(element).ExecuteOnDBLClick = True
            .Item(element).SubCommandsCollection = TAPIConfig_Show.InitializeTAPIConfigShowData()

            'makedefault
            element += 1
            globalNextSyntaxPosition_ = myCurrentSyntaxPosit
            ReDim Preserve .Item(element)
            .Item(element).DisplayName = "make default"
            .Item(element).FullName = "Set the default TAPI application directory partition for the domain"
            .Item(element).SyntaxPosition = myCurrentSyntaxPosit
            .Item(element).Switch = "makedefault"
            .Item(element).Index = element
            .Item(element).SubCommandsCollection = TAPIConfig_MakeDefault.InitializeTAPIConfigMakeDefaultData()

            'Help item
            element += 1
            ' No sub-initializer follows this reset, so it just leaves the counter at the base
            ' slot when the function returns. The help entry gets no sub-collection.
            globalNextSyntaxPosition_ = myCurrentSyntaxPosit
            ReDim Preserve .Item(element)
            .Item(element).DisplayName = "Help"
            .Item(element).SyntaxPosition = myCurrentSyntaxPosit
            .Item(element).Switch = "/?"
            .Item(element).Index = element
            .Item(element).ExecuteOnDBLClick = True

            ' Seven entries with indices 0 to 6 give Count 7.
            .Count = element + 1
        End With
    End Function
End Module

''' <summary>
''' Leaf collection for the remove subcommand: a required directory partition name and a domain
''' controller name.
''' </summary>
Module TAPIConfig_Remove
    Friend Function InitializeTAPIConfigRemoveData() As MyCommandItemCollection
        InitializeTAPIConfigRemoveData = New MyCommandItemCollection
        Dim element As Integer
        With InitializeTAPIConfigRemoveData
            .ExtractDataOfSelectedItemOnly = False
            ' This collection is marked as a leaf, while the top-level collection leaves
            ' IsEndOfBranch unset.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            'Initialize every element
            Dim item As New MyCommandItem
            element = -1
            ' This follows the same numbering as every leaf: the global counter moves one step,
            ' and the items take the next positions from the local copy only.
            globalNextSyntaxPosition_ += 1
            Dim myCurrentSyntaxPosit As Integer = globalNextSyntaxPosition_
            'directory partition name 
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "directory Partition Name"
                .Switch = "/directory:"
                ' This item and the directory item in the remove SCP leaf carry the same
                ' SharedValuesGroupIndex of 51.
                .SharedValuesGroupIndex = 51
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                ' The switch text ends in a colon, and the value is flagged both to be auto-quoted
                ' and to be joined to the preceding text.
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item
            'Domain Controller Name 
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "domain controller Name"
                ' Unlike the partition name, this field is not marked as required.
                .Switch = "/server:"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item

            ' Two items give Count 2.
            .Count = element + 1
        End With
    End Function
End Module

''' <summary>
''' Leaf for the remove SCP subcommand. It has the same layout as remove, but its second option is a
''' domain name instead of a server name.
''' </summary>
Module TAPIConfig_RemoveSCP
    Friend Function InitializeTAPIConfigRemoveSCPData() As MyCommandItemCollection
        InitializeTAPIConfigRemoveSCPData = New MyCommandItemCollection
        Dim element As Integer
        With InitializeTAPIConfigRemoveSCPData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            'Initialize every element
            Dim item As New MyCommandItem
            element = -1
            globalNextSyntaxPosition_ += 1
            Dim myCurrentSyntaxPosit As Integer = globalNextSyntaxPosition_
            'directory partition name 
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "directory Partition Name"
                .Switch = "/directory:"
                ' This shares group 51 with the directory item of the remove leaf.
                .SharedValuesGroupIndex = 51
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item
            'domain Name 
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "domain Name"
                .Switch = "/domain:"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item

            ' Two items give Count 2.
            .Count = element + 1
        End With
    End Function
End Module

''' <summary>
''' Leaf for the show subcommand: a domain name field and a default-only checkbox, neither marked as
''' required.
''' </summary>
Module TAPIConfig_Show
    Friend Function InitializeTAPIConfigShowData() As MyCommandItemCollection
        InitializeTAPIConfigShowData = New MyCommandItemCollection
        Dim element As Integer
        With InitializeTAPIConfigShowData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            'Initialize every element
            Dim item As New MyCommandItem
            element = -1
            globalNextSyntaxPosition_ += 1
            Dim myCurrentSyntaxPosit As Integer = globalNextSyntaxPosition_
            'domain Name 
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "domain Name"
                .Switch = "/domain:"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item
            'Default only
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "default only"
                .Switch = "/defaultonly"
                ' As a checkbox, this item carries only its switch and no text value.
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item

            ' Two items give Count 2.
            .Count = element + 1
        End With
    End Function
End Module
