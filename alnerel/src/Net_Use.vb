''' <summary>
''' Builds the Net Use menu level with two entries: connect or disconnect, and connect to a home
''' directory. Their SubCommandsCollection fields hold the collections from
''' InitializeNetUseConnectData and InitializeNetUseConnectHomeDirData. As in the Net Time level,
''' both items share SyntaxPosition 4 and ExtractDataOfSelectedItemOnly is True.
''' </summary>
Module Net_Use

    Function InitializeNetUseData() As MyCommandItemCollection

        With InitializeNetUseData
            ReDim .Item(1)
            .Count = 2
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Use"
            .Item(0).DisplayName = "Conn / Disconn"
            .Item(0).FullName = "Connect / Disconnect"
            .Item(0).SyntaxPosition = 4
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).SubCommandsCollection = InitializeNetUseConnectData()

            .Item(1).DisplayName = "Conn home dir"
            .Item(1).Description = "Connect a user to the home directory"
            .Item(1).SyntaxPosition = 4
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).SubCommandsCollection = InitializeNetUseConnectHomeDirData()

        End With

    End Function

End Module
