' Builds the option list for the media show command: the shared media-name item, six check boxes
' (/name, /status, /capacity, /freespace, /version, /copies), and help last. None of the check
' boxes sets IsRequired. Every item is appended by growing C_.Item with ReDim Preserve, with its
' Index matching its slot and SyntaxPosition climbing from 4. Help therefore ends at slot 7,
' position 11, and Count is 8.
Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports System.Environment
Module RSS_Media_Show
    Public Function InitializeRSSMediaShowData() As MyCommandItemCollection
        Dim C_ As New MyCommandItemCollection
        C_.ExtractDataOfSelectedItemOnly = False
        C_.IsEndOfBranch = True
        ' -1 lies outside the zero-based slots, so no item starts out selected.
        C_.CurrentlySelectedItemIndex = -1
        Dim I_ As Integer = -1
        ' sp_ is bumped before each item, so positions run 4 through 11 with no gaps and follow
        ' slot order: position = slot + 4.
        Dim sp_ As Integer = 3
        I_ += 1
        sp_ += 1
        ReDim Preserve C_.Item(I_)
        ' The shared item's Index and SyntaxPosition are overwritten just below from this list's
        ' counters, not kept from the shared builder.
        C_.Item(I_) = _RSS_MediaName_Shared_Switch.InitializeRSSMediaNameSharedSwitchData()
        C_.Item(I_).Index = I_
        C_.Item(I_).SyntaxPosition = sp_


        Dim tempC_MyCommandItem As MyCommandItem = Functions.InitializeMyCommandItem

        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Removable Storage Name"
        tempC_MyCommandItem.Switch = "/name"
        ' This is a check box with no trailing colon and no text concatenation, unlike the
        ' copy-set text items of the other media commands.
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem


        ' Each new item starts from a freshly initialized one, so fields set on the previous check
        ' box, already stored in C_.Item, are neither carried over nor changed.
        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Status"
        tempC_MyCommandItem.Switch = "/status"
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem


        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Capacity"
        tempC_MyCommandItem.Switch = "/capacity"
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem


        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Free Space"
        tempC_MyCommandItem.Switch = "/freespace"
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem


        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Version"
        tempC_MyCommandItem.Switch = "/version"
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem


        ' To add another flag, copy a block like this above the help block. Because I_ and sp_
        ' both advance, the help slot, its position and Count shift by one on their own.
        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Copies"
        tempC_MyCommandItem.Switch = "/copies"
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block

        Dim tempC As New MyCommandItem
        I_ += 1
        sp_ += 1
        tempC.Index = I_
        tempC.DisplayName = "Help"
        tempC.Switch = "/?"
        tempC.ExecuteOnDBLClick = True
        tempC.PermanentBgColor = globalHelpItemBackgroundColoR_
        tempC.IsHelpItem = True
        tempC.SyntaxPosition = sp_
        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC
        ' I_ ends at 7, the help slot, so Count becomes 8.
        C_.Count = I_ + 1

        Return C_
    End Function

End Module
