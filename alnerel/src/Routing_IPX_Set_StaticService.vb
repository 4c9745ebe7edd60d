' Builds the input form for setting a static service. It holds three required bare values
' (interface name, service type, service name), four optional keyword values (network, node,
' socket, hops) and a help item, eight slots in all. Among the builders here, it is the one that
' also sets ParentName. Syntax positions run from 7 to 14 in the same order as the array.
Option Explicit On 
Option Strict On


Module Routing_IPX_Set_StaticService
    Function InitializeNetshRoutingIPXSetStaticServiceData() As MyCommandItemCollection
        Dim o As New MyCommandItemCollection

        With o ' Go through and assign values to this... o , which is of type MyCommandItemCollection
            ' Count 8 and ReDim .Item(7) describe the same eight slots, 0 to 7. Both must change
            ' together, and each item's Index must match the slot it is stored in.
            .Count = 8
            ReDim .Item(7)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' ParentName is a literal string; none of the other builders shown sets it.
            .ParentName = "Netsh routing ipx Set staticservice"

            Dim _CommandItem As New MyCommandItem
            With _CommandItem
                .Index = 0
                .DisplayName = "Interface Name"
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 1
                ' Service type and service name have no Switch and are required, so the form holds
                ' three required bare values before any keyword item.
                .DisplayName = "Service Type"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(1) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 2
                .DisplayName = "Service Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(2) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 3
                .DisplayName = "Network"
                ' Network is the first keyword item. Like the items after it, it pairs "NETWORK="
                ' with ConcatenateTextValueToPrevText, but it keeps colour group 1, while node,
                ' socket and hops use group 2.
                .Switch = "NETWORK="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(3) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 4
                .DisplayName = "Node"
                .Switch = "NODE="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            .Item(4) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 5
                .DisplayName = "Socket"
                .Switch = "SOCKET="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 12
            End With
            .Item(5) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 6
                .DisplayName = "Hops"
                .Switch = "HOPS="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                ' Hops takes position 13, one below the help item's 14, so inserting an input here
                ' means shifting the help position too.
                .SyntaxPosition = 13
            End With
            .Item(6) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                ' This creates the part of the object which is the help item.
                .Index = 7
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Position 14 follows straight on from Hops at 13, so help is last in both array
                ' index and syntax position.
                .SyntaxPosition = 14
            End With

            .Item(7) = _CommandItem

        End With
        Return o
    End Function
End Module
