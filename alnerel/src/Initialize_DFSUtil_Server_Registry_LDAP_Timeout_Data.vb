Option Strict Off
Option Explicit On
Module Initialize_DFSUtil_Server_Registry_LDAP_Timeout_Data
    ''' <summary>
    ''' Display and Set choices for the LdapTimeoutValueInSeconds key, plus Help. There is no Reset
    ''' choice for this key.
    ''' </summary>
    Public Function InitializeDFSUtilServerRegistryLDAPTimeoutData() As MyCommandItemCollection
        'a collection is used
        'to represent the options appearing to the right of the filename in the selected command
        Dim Co As New MyCommandItemCollection
        Co.ExtractDataOfSelectedItemOnly = True
        Co.CurrentlySelectedItemIndex = -1
        Dim i As Integer

        i = -1

        'Get the Syntax position for the item
        'The syntax Position is used to order the options in the commandline
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)

        Co.Item(i).DisplayName = "Display"
        Co.Item(i).Description = "display the registry key LdapTimeoutValueInSeconds on a server"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = ""
        Co.Item(i).Index = i
        'Get subcommands
        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistryDFSDNSConfigDisplayData()

        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)

        Co.Item(i).DisplayName = "Set"
        Co.Item(i).Description = "Set the LdapTimeoutValueInSeconds key in server registry"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "set"
        Co.Item(i).Index = i
        'Get subcommands
        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistryLDAPTimeoutSetData()

        'Help item

        'increase i by one
        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)
        Co.Item(i).DisplayName = "Help"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "/?"
        Co.Item(i).ExecuteOnDBLClick = True
        Co.Item(i).Index = i
        'Initialize the count to the number of items
        Co.Count = i + 1

        ' Restores the counter raised on entry.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        'Return the completed item
        InitializeDFSUtilServerRegistryLDAPTimeoutData = Co
    End Function

End Module
