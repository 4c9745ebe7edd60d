' Builds the option list for the recreate-master command: the shared media-name item at slot 0, a
' required copy-set text item, a "/wait" check box, and help last. Items are appended one slot at
' a time with ReDim Preserve. Index follows the slot and SyntaxPosition runs from 4, giving 0/4,
' 1/5, 2/6, 3/7 and Count 4.
Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports System.Environment
Module RSS_Media_RecreateMaster
    Public Function InitializeRSSMediaRecreateMasterData() As MyCommandItemCollection
        Dim C_ As New MyCommandItemCollection
        C_.ExtractDataOfSelectedItemOnly = False
        C_.IsEndOfBranch = True
        C_.CurrentlySelectedItemIndex = -1
        Dim I_ As Integer = -1
        ' Starts one below the first child position and is incremented before each use, so the
        ' first item lands on 4. That is just after position 3, which RSS_Media gives to the
        ' recreatemaster verb itself.
        Dim sp_ As Integer = 3
        I_ += 1
        sp_ += 1
        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = _RSS_MediaName_Shared_Switch.InitializeRSSMediaNameSharedSwitchData()
        C_.Item(I_).Index = I_
        C_.Item(I_).SyntaxPosition = sp_


        Dim tempC_MyCommandItem As MyCommandItem = Functions.InitializeMyCommandItem

        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Copy Sets To Create"
        tempC_MyCommandItem.Switch = "/copyset:"
        tempC_MyCommandItem.IsRequired = True
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempC_MyCommandItem.ConcatenateTextValueToPrevText = True
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem


        ' The variable was pointed at a freshly initialized item just above, so setting these
        ' fields does not alter the copy-set item already stored in slot 1.
        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Synchronous Mode"
        tempC_MyCommandItem.Switch = "/wait"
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
        ' The last slot is 3, so Count is 3 + 1 = 4.
        C_.Count = I_ + 1

        Return C_
    End Function

End Module
