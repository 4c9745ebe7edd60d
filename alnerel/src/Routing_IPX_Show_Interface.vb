Option Explicit On 
Option Strict On
Module Routing_IPX_Show_Interface

    'C:\>netsh ipx ?
    'Microsoft (R) Windows 2000 Network Shell.
    'Copyright (C) Microsoft Corp., 1997. All rights reserved.
    'The following commands are available:

    'ordered list sign Commands in this context:
    '       add              - Installs a protocol, interface, or static route.
    '       delete           - Removes a protocol, interface, or static route.
    '       set              - Sets global, interface, or static route configuration parameters.
    '       show             - Displays IPX configuration.
    'ordered list end of sign Use "ipx help <command>" for detailed help.
    'ordered list sign Subcontexts of IPX:
    '       filter - Configure Routing and Remote Access IPX route filters.
    'ordered list end of sign Use "ipx help <context>" for help on a subcontext.
    'ordered list sign Commands in this context:
    '       ?             - Displays a list of commands.
    '       dump          - Displays a configuration script.
    '       help          - Displays a list of commands.
    '       ordered list sign Sub-contexts available from the "show" context:
    '                     - Interface
    '                     - Global
    '                     - Service
    '                     - Route 
    '                     - Staticservice
    '                     - Staticroute 
    '                     ordered list end of sign

    Function InitializeNetshRoutingIPXShowInterfaceData() As MyCommandItemCollection
        ' Two items, upper bound 1. IsRequired is left unset on the name, unlike in the filter
        ' list, so this field may stay empty.
        Dim o As New MyCommandItemCollection
        With o
            ReDim .Item(1)
            .Count = 2
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim _CommandItem As New MyCommandItem
            With _CommandItem
                .Index = 0
                .DisplayName = "Interface Name"
                ' Keep group 43 in step with the other Interface Name items so they all use
                ' one value group.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Parameter positions start at 7 in every list, after the parent keywords at 5
                ' and Help at 6.
                .SyntaxPosition = 7
            End With
            .Item(0) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help follows the single parameter, at position 8.
                .SyntaxPosition = 8
            End With
            .Item(1) = _CommandItem

        End With
        Return o

    End Function
End Module
