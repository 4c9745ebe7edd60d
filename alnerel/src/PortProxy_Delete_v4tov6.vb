' Fills the v4tov6 entry of the portproxy delete node with four parameters: listen port, listen
' address, protocol and help. The delete initializer calls it with the same root index after
' resizing the delete node, and it reaches slot 1 by the same fixed path. It first sizes the
' collection and marks it as the end of a branch. It then sets each parameter's switch, input
' style, colour and syntax position, matching the v4tov4 layout item for item.
Imports System.Drawing
Module PortProxy_Delete_v4tov6

#Region "Netsh Initializations netsh Interface PortProxy Delete v4tov6 Data"
    ''' <summary>
    ''' Returns nothing of its own; all of its work lands in the shared tree.
    ''' </summary>
    Function InitializeNetshInterfacePortProxyDeletev4tov6Data(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count of 4 agrees with the ReDim below, where upper bound 4 - 1 = 3 gives slots 0 to 3.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 4

        'create instants of MyCommandItem class to hold data for each sub item for netsh interface portproxy delete v4tov6

        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4 - 1)

        'set extractDataOfSelectedItemOnly to false
        ' makes option show on right when selected or double clicked
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False

        'set end of branch property of this node
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = True

        'since this is the end of the branch, currently selected item is nothing i,e -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        ' This name is the delete node's ParentName followed by the v4tov6 switch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Delete v4tov6"

        'for v4tov6 sub commands 0-3 are listen port, listen address, protocol and help

        'sub command 0
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
            ' Index equals the array slot for all four items.
            .Index = 0
            .DisplayName = "Listen Port" ' must be unique
            ' The "=" inside the switch gives netsh's key=value form.
            .Switch = "listenport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Only Listen Port is marked IsRequired here; address and protocol are optional.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Syntax positions run 7, 8, 9, 10 after the parent entry's 6.
            .SyntaxPosition = 7
        End With

        'sub command 1
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Listen Address"
            .Switch = "listenaddress="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        'sub command 2
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Protocol"
            .Switch = "protocol="
            ' The protocol parameter alone starts with a TextValue, tcp.
            .TextValue = "tcp"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        ' Unlike the three input items, help has no InputControlType or AutoQuote; it runs on
        ' double-click and takes the help background colour.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 10
        End With


    End Function

#End Region


End Module
