' Builds the one-level option list for the tsecimp command: three checkboxes and an XML file
' field, each naming the switches it cannot be combined with, followed by help. It advances
' globalNextSyntaxPosition_ once and numbers its five items from a local copy.
Option Strict On
Option Explicit On
Option Compare Binary

Module Tsecimp
    Friend Function InitializeTsecimpData() As MyCommandItemCollection
        InitializeTsecimpData = New MyCommandItemCollection
        Dim element As Integer
        With InitializeTsecimpData
            .ExtractDataOfSelectedItemOnly = False
            ' This is a single leaf with no subcommands, so every option here is shown together.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            'Initialize every element
            Dim item As New MyCommandItem
            element = -1
            globalNextSyntaxPosition_ += 1
            Dim myCurrentSyntaxPosit As Integer = globalNextSyntaxPosition_
            'Validate input XML file only
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "Validate input XML file only"
                .Switch = "-v"
                ' The exclusion lists mirror each other: -v and -u name each other and -d, and -d
                ' names -v, -u and -f. So -d can only stand alone, while -f can go with -v or -u,
                ' since neither of those lists it nor does it list them.
                .ExclusiveList = "-u-d-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item
            'Validate user accounts
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "Validate user accounts"
                .Switch = "-u"
                ' This is the mirror of the -v list: -u and -v exclude each other, and both
                ' exclude -d.
                .ExclusiveList = "-v-d-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item
            'XML file name 
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "XML file name"
                .Switch = "-f"
                ' The file field excludes only -d, which in turn lists -f.
                .ExclusiveList = "-d-"
                .InputControlType = InputControlTypeEnum.TextBox
                ' Browse opens a file-open dialog, and the filter uses the description|pattern
                ' form of .NET file dialogs to show only .xml files.
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .FileFilterString = "XML files(*.xml)|*.xml"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item
            'display configuration 
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "display configuration"
                .Switch = "-d"
                ' -d lists all three other option switches, matching the three entries that each
                ' list -d.
                .ExclusiveList = "-v-u-f-"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item
            Dim helpItem As New MyCommandItem 'help item
            'initialize new item
            helpItem = New MyCommandItem
            element += 1
            myCurrentSyntaxPosit += 1
            With helpItem
                .Index = element
                .DisplayName = "Help"
                ' Help uses -? here, in the dash style of this command's switches, where the other
                ' command lists use /?.
                .Switch = "-?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            'add help item
            ReDim Preserve .Item(element)
            .Item(element) = helpItem

            ' Five items give Count 5.
            .Count = element + 1
        End With
    End Function
End Module
