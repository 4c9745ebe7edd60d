''' <summary>
''' Describes the add-schedule branch as command item collections. InitializeAtAddData builds a
''' two-entry level and calls InitializeAtAddNewJobRootData for the new-job entry. That function
''' lays out positional arguments, a /next or /last choice held in its own collection, and the
''' /every and R switches. Entries are built on one working MyCommandItem whose fields are set and
''' then passed to AssignOtherInstanceToCurrent on the target slot. Each entry carries a
''' SyntaxPosition taken from a local counter.
''' </summary>
Module At_Add
    ''' <summary>
    ''' Returns seven entries in order: computer name, time, command, date or weekday, next/last,
    ''' /every and R. No initial size is set, so each entry grows the array by one with ReDim
    ''' Preserve before its slot is filled.
    ''' </summary>
    Public Function InitializeAtAddNewJobRootData() As MyCommandItemCollection
        Dim myCommandItemCollection_ As New MyCommandItemCollection
 
        myCommandItemCollection_.IsEndOfBranch = True
        myCommandItemCollection_.CurrentlySelectedItemIndex = -1
 
        Dim objCommandItem As New MyCommandItem
        Dim index As Int32 = -1

        ' Positions run from this base. The first four entries take 4 to 7 because each increments
        ' before use, the next/last group takes 8, and /every and R share 9.
        Dim CurrentSyntaxPosition As Int32 = 3

        ' The shared global counter is raised once here, while every position in this function
        ' comes from the local counter.
        globalNextSyntaxPosition_ += 1
        ' objCommandItem is reset only before the /every entry. Flags set on one entry (IsRequired,
        ' AutoQuote, ExcludeFromPreview) are still set when the later entries are copied from it,
        ' unless a later entry overwrites them.
        With objCommandItem
            index += 1
            CurrentSyntaxPosition += 1
            .Index = index
            .DisplayName = "\\computername"
            .Switch = ""
            ' Group index 49 is also used by the computer name entries of the delete and show
            ' branches.
            .SharedValuesGroupIndex = 49
            .InputControlType = ControlType.TextBox
            .SyntaxPosition = CurrentSyntaxPosition
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        With objCommandItem
            index += 1
            CurrentSyntaxPosition += 1
            .Index = index
            .DisplayName = "time"
            .Switch = ""
            .SharedValuesGroupIndex = 50
            .InputControlType = ControlType.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxPosition
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        With objCommandItem
            index += 1
            CurrentSyntaxPosition += 1
            .Index = index
            .DisplayName = "command"
            .Switch = ""
            .SharedValuesGroupIndex = 52
            .InputControlType = ControlType.TextBox
            .ExcludeFromPreview = True
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxPosition
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        With objCommandItem
            index += 1
            CurrentSyntaxPosition += 1
            .Index = index
            .DisplayName = "date or a weekday"
            .Switch = ""
            .SharedValuesGroupIndex = 51
            .InputControlType = ControlType.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            .SyntaxPosition = CurrentSyntaxPosition
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        ' Holds the alternatives for the next/last entry in a separate end-of-branch collection
        ' where only the chosen item's data is taken. Both items get position 8 and a Gold
        ' background.
        Dim myCommandItemCollection00 As New MyCommandItemCollection
        myCommandItemCollection00.IsEndOfBranch = True
        myCommandItemCollection00.ExtractDataOfSelectedItemOnly = True

        Dim objCommandItem00 As New MyCommandItem
        Dim index00 As Int32 = -1
        CurrentSyntaxPosition += 1

        With objCommandItem00
            index00 += 1
            .Index = index00
            .DisplayName = "next"
            .Switch = "/next"
            .InputControlType = ControlType.TextBox
            .PermanentBgColor = Color.Gold
            .SyntaxPosition = CurrentSyntaxPosition
            ReDim Preserve myCommandItemCollection00.Item(index00)
            myCommandItemCollection00.Item(index00).AssignOtherInstanceToCurrent(objCommandItem00)
        End With

        With objCommandItem00
            index00 += 1
            .Index = index00
            .DisplayName = "last"
            .Switch = "/last"
            .InputControlType = ControlType.TextBox
            .PermanentBgColor = Color.Gold
            .SyntaxPosition = CurrentSyntaxPosition
            ReDim Preserve myCommandItemCollection00.Item(index00)
            myCommandItemCollection00.Item(index00).AssignOtherInstanceToCurrent(objCommandItem00)
        End With

        ' index00 ends at 1 after the two items, so Count is 2.
        myCommandItemCollection00.Count = index00 + 1

        ' The object is not reset here, so this entry also keeps SharedValuesGroupIndex 51 from
        ' the date entry. It does not advance the position, so it sits at 8 along with its /next
        ' and /last alternatives.
        With objCommandItem
            index += 1
            .Index = index
            .DisplayName = "next/last"
            .Switch = ""
            .InputControlType = ControlType.TextBox
            .IsRequired = True
            .MutuallyExclusiveGroupDefinition = myCommandItemCollection00
            .PermanentBgColor = Color.Gold
            .SyntaxPosition = CurrentSyntaxPosition
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        ' The working object is replaced by a fresh one from Functions.InitializeMyCommandItem, so
        ' the group index 51, the mutually exclusive group and the flags set on earlier entries
        ' are no longer on the object used for /every and R.
        objCommandItem = Functions.InitializeMyCommandItem
        With objCommandItem
            index += 1
            CurrentSyntaxPosition += 1
            .Index = index
            .DisplayName = "/every day"
            .Switch = "/every"
            .InputControlType = ControlType.TextBox
            .PermanentBgColor = Color.Gold
            .SyntaxPosition = CurrentSyntaxPosition
            ReDim Preserve myCommandItemCollection00.Item(index00)
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        ' R keeps the /every position 9. Because the object is not reset, it also keeps every
        ' field set for /every that is not overwritten here.
        With objCommandItem
            index += 1
            .Index = index
            .DisplayName = "R"
            .Switch = "R"
            .InputControlType = ControlType.TextBox
            .AutoQuote = True
            .PermanentBgColor = Color.Gold
            .SyntaxPosition = CurrentSyntaxPosition
            ReDim Preserve myCommandItemCollection_.Item(index)
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        ' The index ends at 6, so Count is 7, matching the array grown to slots 0 to 6.
        myCommandItemCollection_.Count = index + 1

        Return myCommandItemCollection_

    End Function

    ''' <summary>
    ''' Sizes the array to MAX_ITEMS + 1 slots, fills slots 0 and 1 at syntax position 2, then trims
    ''' to those two and sets Count to 2. Building this level also builds both sub-collections right
    ''' away.
    ''' </summary>
    Public Function InitializeAtAddData() As MyCommandItemCollection

        Dim myCommandItemCollection_ As New MyCommandItemCollection
        ReDim myCommandItemCollection_.Item(MAX_ITEMS)

        myCommandItemCollection_.ExtractDataOfSelectedItemOnly = True
        myCommandItemCollection_.CurrentlySelectedItemIndex = -1

        Dim objCommandItem As New MyCommandItem
        Dim index As Int32 = -1

        Dim CurrentSyntaxPosition As Int32 = 2

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "new job"
            .SubCommandsCollection = At_Add.InitializeAtAddNewJobRootData
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        ' Entries here go into the pre-sized slot through AssignOtherInstanceToCurrent rather than
        ' by assigning the object itself.
        With myCommandItemCollection_.Item(objCommandItem.Index)
            .AssignOtherInstanceToCurrent(objCommandItem)
        End With

        objCommandItem = Functions.InitializeMyCommandItem
        index += 1
        With objCommandItem
            .Index = index
            .DisplayName = "modify existing job"
            .SubCommandsCollection = At_Add_NewJob.InitializeAtAddNewJobData
            .ExecuteOnDBLClick = True
            .SyntaxPosition = CurrentSyntaxPosition
        End With
        With myCommandItemCollection_.Item(objCommandItem.Index)
            .AssignOtherInstanceToCurrent(objCommandItem)
        End With

        ReDim Preserve myCommandItemCollection_.Item(index)
        myCommandItemCollection_.Count = index + 1

        Return myCommandItemCollection_

    End Function
End Module
