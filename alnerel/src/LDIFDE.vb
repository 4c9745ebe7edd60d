''' <summary>
''' Builds a fixed description of a command's 24 switches for the user interface. Each entry gets
''' its array position as Index, a display label, the switch text, the kind of input control and a
''' background colour that marks its group. Entries are written in place into a preallocated array,
''' so Count and the array bound must agree. SyntaxPosition runs from 3 to 26 in array order. No
''' entry starts selected, every entry's value is extracted, and the collection ends its branch, so
''' no entry holds a further subcommand collection.
''' </summary>
Friend Module LDIFDE

    ''' <summary>
    ''' The collection and its items are assigned field by field straight after Dim and ReDim, with
    ''' no New, so both are value types. The finished structure is returned whole, together with the
    ''' Item array it refers to.
    ''' </summary>
    Function InitializeLDIFDEData() As MyCommandItemCollection
        Dim MyCommandItemCollection As MyCommandItemCollection
       
        ' Count is set by hand and must stay equal to the ReDim upper bound plus one (24 for bound
        ' 23). Adding a switch means raising both and giving the new entry the next Index and
        ' SyntaxPosition.
        MyCommandItemCollection.Count = 24
        ReDim MyCommandItemCollection.Item(23)
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False 'We want to extract all values not just that of selected subcommand
        MyCommandItemCollection.IsEndOfBranch = True 'this is the last command item in that command chain
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1  'no subcommand has been selected yet
        MyCommandItemCollection.ParentName = "Net user"

        ' Entries 0 to 9 share the first colour group, 10 to 17 the third, 18 to 20 the second,
        ' and 21 to 22 the fourth, so neighbouring switches show as coloured blocks. The help
        ' entry uses its own colour.
        With MyCommandItemCollection.Item(0)
            .Index = 0
            .DisplayName = "Import"
            .Switch = "-i"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3
        End With
        With MyCommandItemCollection.Item(1)
            .Index = 1
            .DisplayName = "File Name"
            .Switch = "-f"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The filter uses the standard file dialog format: a label and a wildcard pattern
            ' separated by a bar. It pairs with the save dialog chosen on the next line. This
            ' entry is the only one in this collection marked required.
            .FileFilterString = "Lightweight Directory File(*.ldf)|*.ldf"
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With
        With MyCommandItemCollection.Item(2)
            .Index = 2
            .DisplayName = "Server Name"
            .Switch = "-s"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With
        With MyCommandItemCollection.Item(3)
            .Index = 3
            .DisplayName = "Replace String(s)"
            .Switch = "-c"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        With MyCommandItemCollection.Item(4)
            .Index = 4
            .DisplayName = "Verbose"
            .Switch = "-v"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        With MyCommandItemCollection.Item(5)
            .Index = 5
            .DisplayName = "LogFile Path"
            .Switch = "-j"
            ' Browsing for this entry picks a folder rather than a file, unlike the file name
            ' entry above.
            .BrowseDialogType = BrowseDialogTypeStruct.Folder
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        With MyCommandItemCollection.Item(6)
            .Index = 6
            .DisplayName = "LDAP Port Number"
            .Switch = "-t"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        With MyCommandItemCollection.Item(7)
            .Index = 7
            .DisplayName = "Unicode Format"
            .Switch = "-u"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        With MyCommandItemCollection.Item(8)
            .Index = 8
            .DisplayName = "Timeout"
            .Switch = "-w"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        With MyCommandItemCollection.Item(9)
            .Index = 9
            .DisplayName = "SASL Encryption"
            .Switch = "-h"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With

        With MyCommandItemCollection.Item(10)
            .Index = 10
            .DisplayName = "Root DN"
            .Switch = "-d"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        With MyCommandItemCollection.Item(11)
            .Index = 11
            .DisplayName = "LDAP Filter"
            .Switch = "-r"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 14
        End With
        With MyCommandItemCollection.Item(12)
            .DisplayName = "Scope"
            .Switch = "-p"
            .Index = 12
            ' This combo box entry keeps its own switch, -p, and offers three plain words as
            ' choices. The ReDim to bound 2 and the Count of 3 must be changed together, as for
            ' the outer collection.
            .InputControlType = InputControlTypeEnum.ComboBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 15
            'This is a combotextbox item 
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            With .ComboBoxItems.Item(0)
                .DisplayName = "Base"
                .Switch = "base"
            End With
            With .ComboBoxItems.Item(1)
                .DisplayName = "OneLevel"
                .Switch = "onelevel"
            End With
            With .ComboBoxItems.Item(2)
                .DisplayName = "Subtree"
                .Switch = "subtree"
            End With
            
        End With
        With MyCommandItemCollection.Item(13)
            .Index = 13
            .DisplayName = "Return LDAP Attributes"
            .Switch = "-l"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 16
        End With
        With MyCommandItemCollection.Item(14)
            .Index = 14
            .DisplayName = "Omit LDAP Attributes"
            .Switch = "-o"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 17
        End With
        With MyCommandItemCollection.Item(15)
            .Index = 15
            .DisplayName = "Disable Paged Searches"
            .Switch = "-g"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 18
        End With
        With MyCommandItemCollection.Item(16)
            .Index = 16
            .DisplayName = "SAM Logic Export"
            .Switch = "-m" '-m   SAM logic export.  Only produces correct results when -c is also specified.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 19
        End With
        With MyCommandItemCollection.Item(17)
            .Index = 17
            .DisplayName = "Omit Binary Export"
            .Switch = "-n"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 20
        End With
        With MyCommandItemCollection.Item(18)
            .Index = 18
            .DisplayName = "Ignore Errors"
            .Switch = "-k"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 21
        End With
        With MyCommandItemCollection.Item(19)
            .DisplayName = "Lazy Commit"
            ' The switch is left empty and the two choices carry the flags themselves, -y or -e,
            ' so the only switch text this entry holds is in its choices. Scope, by contrast,
            ' keeps -p on the entry and plain words in its choices.
            .Switch = ""
            .Index = 19
            .InputControlType = InputControlTypeEnum.ComboBox

            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 22
            'This is a combotextbox item 
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            With .ComboBoxItems.Item(0)
                .DisplayName = "Use"
                .Switch = "-y"
            End With
            With .ComboBoxItems.Item(1)
                .DisplayName = "Dont use"
                .Switch = "-e"
            End With
           
        End With
        With MyCommandItemCollection.Item(20)
            .Index = 20
            .DisplayName = "Threads"
            .Switch = "-q"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 23
        End With
        With MyCommandItemCollection.Item(21)
            .Index = 21
            .DisplayName = "User DN & Password"
            .Switch = "-a"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = 24
        End With
        With MyCommandItemCollection.Item(22)
            .Index = 22
            .DisplayName = "User Domain Password"
            .Switch = "-b"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = 25
        End With
        With MyCommandItemCollection.Item(23)
            .Index = 23
            .DisplayName = "Help"
            ' The help entry sets no input control type. It is flagged as help, runs on double
            ' click, and sits last with the highest SyntaxPosition, 26.
            .Switch = "-?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 26
        End With

        Return MyCommandItemCollection

        ' -a    Supply the username and the password (defaults to "*").
        ' -b    Supply the domain name and the password (if different than the implicit domain)
    End Function

End Module
