' Builds the option list for ADPrep.exe as a MyCommandItemCollection with five options: a 32-bit
' mode check box, a required Command combo box with four operations, two output check boxes and a
' Help item. The item array is allocated up front at the module-level bound. Each option comes
' from InitializeMyCommandItem, takes the index after the previous one and is stored at that
' index. The array is then trimmed to the filled length. The Command option's combo list goes
' through the same allocate, fill and trim steps, and syntax positions here are fixed literals
' from 2 to 6 rather than taken from a shared counter.
#Region " Namespaces "

Imports System.Drawing

#End Region

Module ADPrep

    ''' <summary>
    ''' Upper bounds of the spare capacity that the builder below allocates before it trims the
    ''' option list and the combo list to what it filled (5 options, 4 entries).
    ''' </summary>
    Private globalMyCommandItemCollectionInitCounT_ As Integer = 31
    Private globalMyCommandItemInitComboboxCounT_ As Integer = 31

    ''============================================================================================================================================================================================
    Public Function InitializeADPrepData() As MyCommandItemCollection ' NTRUI support for ADPrep.exe in XP AD Support Tools

        Dim MyCommandItem As MyCommandItem

        With InitializeADPrepData
            ' Thirty-two slots (0 To 31) are reserved here and stay unused past the fifth until
            ' the trim at the end.
            ReDim .Item(0 To globalMyCommandItemCollectionInitCounT_)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies below index 0, the first index any item gets, so the collection starts with
            ' no item selected.
            .CurrentlySelectedItemIndex = -1
        End With

        Dim i As Short
        ' Starting at -1 gives the first item Index 0, matching the first array slot. Each item
        ' takes PrevIndex + 1 and is stored at that slot, and PrevIndex then moves to it.
        Dim PrevIndex As Short = -1
        i = 0

        MyCommandItem = InitializeMyCommandItem() ' Initialize all command fields for each command
        With MyCommandItem
            .Index = PrevIndex + 1
            .DisplayName = "Run 32 bit mode"
            .Switch = "32"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .ConcatenateSwitchToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 2
        End With
        InitializeADPrepData.Item(MyCommandItem.Index) = MyCommandItem
        PrevIndex = CShort(MyCommandItem.Index)

        MyCommandItem = InitializeMyCommandItem() ' Initialize all command fields for each command
        With MyCommandItem
            .Index = PrevIndex + 1
            .DisplayName = "Command"
            .IsRequired = True
            .InputControlType = Declarations.InputControlTypeEnum.ComboBox
            .ForceTextValueColorToSwitchColor = True
            ' Thirty-two combo slots are reserved, and i tracks the last one filled so the trim
            ' below can cut the list to size.
            ReDim .ComboBoxItems.Item(0 To globalMyCommandItemInitComboboxCounT_)
            i = 0
            .ComboBoxItems.Item(i).DisplayName = "Prepare forest for introduction of Server 2008 DC (Domain Controller)"
            .ComboBoxItems.Item(i).Switch = "/forestPrep"

            i = i + 1
            .ComboBoxItems.Item(i).DisplayName = "Prepare domain for introduction of Server 2008 DC"
            .ComboBoxItems.Item(i).Switch = "/domainprep"

            i = i + 1
            .ComboBoxItems.Item(i).DisplayName = "Prepare domain for introduction of Server 2008 DC (enable RSOP Planning Mode)"
            ' This entry's switch holds two switches separated by a space, so picking it puts both
            ' into the command.
            .ComboBoxItems.Item(i).Switch = "/domainprep /gpprep"

            i = i + 1
            .ComboBoxItems.Item(i).DisplayName = "enable replication of partitions to read-only DCs"
            .ComboBoxItems.Item(i).Switch = "/rodcprep"
            ' With i = 3 after the fourth entry, the list is cut to slots 0 to 3 and Count becomes
            ' 4, so Count equals the array length.
            ReDim Preserve .ComboBoxItems.Item(0 To i)
            .ComboBoxItems.Count = i + 1

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3
        End With
        InitializeADPrepData.Item(MyCommandItem.Index) = MyCommandItem
        PrevIndex = CShort(MyCommandItem.Index)

        MyCommandItem = InitializeMyCommandItem() ' Initialize all command fields for each command
        With MyCommandItem
            .Index = PrevIndex + 1
            .DisplayName = "Return expanded set of exit codes"
            .Switch = "/wssg"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With
        InitializeADPrepData.Item(MyCommandItem.Index) = MyCommandItem
        PrevIndex = CShort(MyCommandItem.Index)

        MyCommandItem = InitializeMyCommandItem() ' Initialize all command fields for each command
        With MyCommandItem
            .Index = PrevIndex + 1
            .DisplayName = "no standard output"
            .Switch = "/silent"
            ' The policy string refers to /wssg, the switch of the item just before this one.
            .DependencyPolicies = "/wssg^1~2"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With
        InitializeADPrepData.Item(MyCommandItem.Index) = MyCommandItem
        PrevIndex = CShort(MyCommandItem.Index)

        MyCommandItem = InitializeMyCommandItem() ' Initialize all command fields for each command
        With MyCommandItem
            .Index = PrevIndex + 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_ ' highlight it
            .IsHelpItem = True
            .SyntaxPosition = 6
        End With
        InitializeADPrepData.Item(MyCommandItem.Index) = MyCommandItem
        PrevIndex = CShort(MyCommandItem.Index)

        ' After the Help item PrevIndex is 4, so Count is 5. The Preserve trim then drops slots 5
        ' to 31 and keeps the five filled items.
        InitializeADPrepData.Count = PrevIndex + 1
        ReDim Preserve InitializeADPrepData.Item(0 To PrevIndex)
    End Function
End Module
