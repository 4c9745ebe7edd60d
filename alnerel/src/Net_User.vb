Imports alnerel.Declarations
Module Net_User


    ''' <summary>
    ''' Builds the net user option list on the first call only; later calls return the saved list
    ''' without rebuilding it.
    ''' </summary>
    Function InitializeNetUserData() As MyCommandItemCollection
        ' Static locals keep their values between calls for the life of the program.
        Static alreadyExecuted As Boolean = False
        ' Starts unset, and its only assignment comes at the end of the first complete build, so
        ' before any successful call it holds the type's default value rather than a list.
        Static SavedNetUserDataIndicator As MyCommandItemCollection
        ' If building throws partway, alreadyExecuted stays False and the next call starts over.
        If alreadyExecuted = False Then
            ' The function's own return variable is filled in place and then stored in the static
            ' below; the net time, net use and net view builders fill a new list on every call,
            ' but this one fills it only once.
            With InitializeNetUserData
                ' Count 20 must match ReDim .Item(19), slots 0 to 19; each Index equals its slot.
                .Count = 20
                ' ReDim without Preserve creates twenty fresh elements, so any property that a
                ' With block below does not set keeps its default: User Name and Password get no
                ' Switch, and Help gets no InputControlType.
                ReDim .Item(19)
                .ExtractDataOfSelectedItemOnly = False
                .IsEndOfBranch = True ' This command has no next items
                .CurrentlySelectedItemIndex = -1
                .ParentName = "Net user"


                ' User Name and Password have no Switch and sit at positions 4 and 5, so they are
                ' the bare values that sort right after Help at position 2.
                With .Item(0)
                    .Index = 0
                    .DisplayName = "User Name"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    ' Four options in this list have a browse dialog: User Name picks from users,
                    ' while Home Directory, Profile Path and Script Path browse for folders.
                    .BrowseDialogType = BrowseDialogTypeStruct.Users
                    ' Items 0 to 3 (User Name, Password, Add, Delete) use the group 1 colour,
                    ' Domain alone uses group 2, and items 5 to 18 use group 3.
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 4
                End With

                With .Item(1)
                    .Index = 1
                    .DisplayName = "Password"
                    ' The same IsPassword flag is set on the password options of both net use
                    ' builders.
                    .IsPassword = True
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 5
                End With

                With .Item(2)
                    .Index = 2
                    .DisplayName = "Add"
                    .Switch = "/add"
                    ' Add and Delete exclude each other; each names the other's exact Switch.
                    .ExclusiveList = "/delete-"
                    ' Add and Delete are CheckBox flags with no value, so unlike the colon
                    ' switches below they set neither AutoQuote nor
                    ' ConcatenateTextValueToPrevText.
                    .InputControlType = InputControlTypeEnum.CheckBox
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 6
                End With

                With .Item(3)
                    .Index = 3
                    .DisplayName = "Delete"
                    .Switch = "/delete"
                    .ExclusiveList = "/add-"
                    .InputControlType = InputControlTypeEnum.CheckBox
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 7
                End With

                With .Item(4)
                    .Index = 4
                    .DisplayName = "Domain"
                    .Switch = "/domain"
                    ' Here /domain is a plain CheckBox flag; in the net time and net view lists
                    ' the same switch is a TextAndCheckBox with TextboxOnlySwitch ":", so it can
                    ' also carry a domain name.
                    .InputControlType = InputControlTypeEnum.CheckBox
                    ' Domain takes the group 2 colour, setting it apart from the group 3 account
                    ' properties that follow.
                    .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                    .SyntaxPosition = 8
                End With

                With .Item(5)
                    .Index = 5
                    .DisplayName = "Active"
                    .Switch = "/active:"
                    ' Only the four yes/no options use TextAndComboBox, and none of them sets
                    ' AutoQuote, unlike the free-text TextBox options.
                    .InputControlType = InputControlTypeEnum.TextAndComboBox
                    ' Active, Password Change, Password Required and Logon Password Change all
                    ' share Declarations.yesNoCombO_.
                    .ComboBoxItems = Declarations.yesNoCombO_
                    ' Every option here whose Switch ends in ":" also sets
                    ' ConcatenateTextValueToPrevText.
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 9
                End With

                With .Item(6)
                    .Index = 6
                    .DisplayName = "Comment"
                    .Switch = "/comment:"
                    ' The free-text properties from Comment through Workstations all set AutoQuote
                    ' True; every one uses TextBox except Profile Path, which is a
                    ' TextAndCheckBox.
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 10
                End With

                With .Item(7)
                    .Index = 7
                    .DisplayName = "Country Code"
                    .Switch = "/countrycode:"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 11
                End With

                With .Item(8)
                    .Index = 8
                    .DisplayName = "Expires"
                    .Switch = "/expires:"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 12
                End With

                With .Item(9)
                    .Index = 9
                    .DisplayName = "Full Name"
                    .Switch = "/fullname:"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 13
                End With

                With .Item(10)
                    .Index = 10
                    .DisplayName = "Home Directory"
                    ' This /homedir: switch takes a folder path, unlike the valueless /home flag
                    ' in the net use home-directory list.
                    .Switch = "/homedir:"
                    .BrowseDialogType = BrowseDialogTypeStruct.Folder
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 14
                End With

                With .Item(11)
                    .Index = 11
                    .DisplayName = "Password Change"
                    .Switch = "/passwordchg:"
                    .InputControlType = InputControlTypeEnum.TextAndComboBox
                    .ComboBoxItems = Declarations.yesNoCombO_
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 15
                End With

                With .Item(12)
                    .Index = 12
                    .DisplayName = "Password Required"
                    .Switch = "/passwordreq:"
                    .InputControlType = InputControlTypeEnum.TextAndComboBox
                    .ComboBoxItems = Declarations.yesNoCombO_
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 16
                End With

                With .Item(13)
                    .Index = 13
                    .DisplayName = "Logon Password Change"
                    .Switch = "/logonpasswordchg:"
                    .InputControlType = InputControlTypeEnum.TextAndComboBox
                    .ComboBoxItems = Declarations.yesNoCombO_
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 17
                End With

                With .Item(14)
                    .Index = 14
                    .DisplayName = "Profile Path"
                    ' Unlike the other path switches, this one has no trailing colon; the ":"
                    ' comes from TextboxOnlySwitch on a type 6 option, as with /domain in the
                    ' other lists.
                    .Switch = "/profilepath"
                    .BrowseDialogType = BrowseDialogTypeStruct.Folder
                    .TextboxOnlySwitch = ":"
                    ' This makes Profile Path the only TextAndCheckBox in this list; every other
                    ' switch here is either a bare CheckBox or carries its colon in Switch.
                    .InputControlType = InputControlTypeEnum.TextAndCheckBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 18
                End With

                With .Item(15)
                    .Index = 15
                    .DisplayName = "Script Path"
                    .Switch = "/scriptpath:"
                    .BrowseDialogType = BrowseDialogTypeStruct.Folder
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    .SyntaxPosition = 19
                End With

                With .Item(16)
                    .Index = 16
                    .DisplayName = "Times"
                    .Switch = "/times:"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    ' Positions 9 to 20 follow list order one to one, from Active at 9 to Times at
                    ' 20, so a new option meant to sort before User Comment can take a number from
                    ' 21 to 29 without renumbering the rest.
                    .SyntaxPosition = 20
                End With

                With .Item(17)
                    .Index = 17
                    .DisplayName = "User Comment"
                    .Switch = "/usercomment:"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    ' Positions jump from 20 to 30, so User Comment and Workstations sort after
                    ' every other option.
                    .SyntaxPosition = 30
                End With

                With .Item(18)
                    .Index = 18
                    .DisplayName = "Workstations"
                    .Switch = "/workstations:"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .ConcatenateTextValueToPrevText = True
                    .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                    ' At 31, Workstations has the highest position in the list, so it sorts last
                    ' of all twenty options.
                    .SyntaxPosition = 31
                End With

                ' Help sets no InputControlType, so it keeps the default left by ReDim; it uses
                ' the help colour instead of a group colour and is flagged ExecuteOnDBLClick.
                With .Item(19)
                    .Index = 19
                    .DisplayName = "Help"
                    .Switch = "help"
                    .ExecuteOnDBLClick = True
                    .PermanentBgColor = globalHelpItemBackgroundColoR_
                    .IsHelpItem = True
                    ' Position 2 is the lowest in this list and 3 is unused, so Help sorts ahead
                    ' of User Name at 4.
                    .SyntaxPosition = 2
                End With
                ' Set only after all twenty items are filled, so a partly built list is never
                ' saved.
                alreadyExecuted = True
                ' The saved list is what every call returns, this first one included.
                SavedNetUserDataIndicator = InitializeNetUserData
            End With
        End If
        ' Returned on every call; the Item array is not rebuilt after the first.
        Return SavedNetUserDataIndicator
    End Function
End Module
