''' <summary>
''' Builds the five-entry menu of net subcommands: Continue, Pause, Start, Statistics and Stop. Each
''' entry is a MyCommandItem whose SubCommandsCollection comes from the matching Net_* module's
''' initializer. Items are written into a preallocated array at a running index that equals each
''' item's Index. The array is then shrunk to the filled length and Count is set from it. All
''' entries share one SyntaxPosition, and ExtractDataOfSelectedItemOnly is True, so only the chosen
''' subcommand's data is meant to be taken.
''' </summary>
Module ProcessAndServices_Net
    Public Function InitializeProcessAndServicesNetData() As MyCommandItemCollection

        Dim myCommandItemCollection_ As New MyCommandItemCollection
        ' 26 slots (0 to 25) for five entries. The array is trimmed at the end.
        ReDim myCommandItemCollection_.Item(25)

        myCommandItemCollection_.ExtractDataOfSelectedItemOnly = True
        myCommandItemCollection_.CurrentlySelectedItemIndex = -1

        Dim objCommandItem As New MyCommandItem
        ' Starts at -1 so that each block's pre-increment gives 0 for the first entry, which keeps
        ' .Index equal to the array slot it is stored in.
        Dim index As Int32 = -1

        ' All five subcommands share position 2 because they are alternatives for the same slot.
        Dim CurrentSyntaxPosition As Int32 = 2

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Continue"
            .Switch = "continue"
            ' The child collection is built right here, so building this menu also builds every
            ' subcommand tree beneath it.
            .SubCommandsCollection = Net_Continue.InitializeNetContinueData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        ' The slot is chosen by the item's own Index, so an entry placed past slot 25 would fail
        ' until the first ReDim is enlarged.
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Pause"
            .Switch = "pause"
            .SubCommandsCollection = Net_Pause.InitializeNetPauseData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Start"
            .Switch = "start"
            ' Only Start and Statistics set ExecuteOnDBLClick. The others keep whatever
            ' Functions.InitializeMyCommandItem gives them.
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = Net_Start.InitializeNetStartData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem


        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Statistics"
            .Switch = "statistics"
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = Net_Statistics.InitializeNetStatisticsData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem


        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "Stop"
            .Switch = "stop"
            .SubCommandsCollection = Net_Stop.InitializeNetStopData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        myCommandItemCollection_.Item(objCommandItem.Index) = objCommandItem

        ' Trim to the five entries filled (indices 0 to 4).
        ReDim Preserve myCommandItemCollection_.Item(index)
        ' Count is taken from the last index (4 + 1 = 5), so adding or removing a block keeps it
        ' right without editing this line.
        myCommandItemCollection_.Count = index + 1

        Return myCommandItemCollection_

    End Function

End Module
