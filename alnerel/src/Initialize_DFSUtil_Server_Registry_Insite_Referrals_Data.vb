Option Strict Off
Option Explicit On
Module Initialize_DFSUtil_Server_Registry_Insite_Referrals_Data
    ''' <summary>
    ''' Display, Set and Reset choices for the InsiteReferrals key, plus Help.
    ''' </summary>
    Public Function InitializeDFSUtilServerRegistryInsiteReferralsData() As MyCommandItemCollection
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
        Co.Item(i).Description = "display the registry key InsiteReferrals in the server"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        ' Display has no switch text, unlike the Set and Reset choices below.
        Co.Item(i).Switch = ""
        Co.Item(i).Index = i
        'Get subcommands
        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistryDFSDNSConfigDisplayData()

        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)

        Co.Item(i).DisplayName = "Set"
        Co.Item(i).Description = "Set the InsiteReferrals key in server registry"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "set"
        ' Set and Reset take the same server-only input list as Display, each as a newly built
        ' collection.
        Co.Item(i).Index = i
        'Get subcommands
        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistryDFSDNSConfigDisplayData()

        i = i + 1
        'Initialize the array so as to accomodate one item
        ReDim Preserve Co.Item(i)

        Co.Item(i).DisplayName = "Reset"
        Co.Item(i).Description = "Reset the InsiteReferrals key in server registry"
        Co.Item(i).SyntaxPosition = globalNextSyntaxPosition_
        Co.Item(i).Switch = "reset"
        Co.Item(i).Index = i
        'Get subcommands
        Co.Item(i).SubCommandsCollection = InitializeDFSUtilServerRegistryDFSDNSConfigDisplayData()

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

        ' Undoes the raise made on entry so sibling keys start at the same depth.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        'Return the completed item
        InitializeDFSUtilServerRegistryInsiteReferralsData = Co
    End Function

End Module
