' Builds a two-item menu for the enable command, one item for a server and one for a transport
' server. Each item holds its own subcommand collection. Unlike the option lists, only the
' selected item's data is extracted, and both items share one syntax position.
Option Explicit On
Imports System.Diagnostics


Module WdsUti_Enable 'ok


    Function InitializeWdsUtiEnableData() As MyCommandItemCollection
        'Enable specified Windows Deployment Services server,

        With InitializeWdsUtiEnableData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim index As Integer = -1
            ' The shared counter is raised by three, and dy keeps that value for both items.
            globalNextSyntaxPosition_ += 3

            With InitializeWdsUtiEnableData

                Dim dy As Integer
                dy = globalNextSyntaxPosition_

                index += 1   'increment index
                ' The counter is set back to dy before each item, so both subcommand builders
                ' start from the same value. Any advance made while building the first item's
                ' subcommands is undone for the second.
                globalNextSyntaxPosition_ = dy 'reset next position
                ReDim Preserve .Item(index)
                .Item(index).DisplayName = "server"
                .Item(index).Description = "Enable all Windows Deployment services on a specified server"
                .Item(index).SyntaxPosition = dy
                .Item(index).Switch = "/enable-server"
                .Item(index).Index = index

                .Item(index).SubCommandsCollection = InitializeWdsUtilDisableServerData()

                index += 1   'increment index
                globalNextSyntaxPosition_ = dy 'reset next position
                ReDim Preserve .Item(index)
                .Item(index).DisplayName = "transport server"
                .Item(index).Description = "Enable all Windows Deployment services on a specified transport server "
                .Item(index).SyntaxPosition = dy
                .Item(index).Switch = "/enable-transportserver "
                .Item(index).Index = index
                .Item(index).SubCommandsCollection = InitializeWdsUtilDisableTransportServerData()
            End With

            ' Count is index + 1, which is 2.
            .Count = index + 1


        End With '.   InitializeWdsUtiEnableData


    End Function
End Module
