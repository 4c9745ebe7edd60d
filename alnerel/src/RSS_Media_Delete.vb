' Builds the option list for the media delete command: a shared media-name item, a required
' copy-set text item, and a closing help item. Each item is appended by growing C_.Item one slot
' with ReDim Preserve. Its Index is set to its slot, and SyntaxPosition counts up from 4. The
' result holds items at slot/position 0/4, 1/5 and 2/6, with Count 3.
Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports System.Environment
Module RSS_Media_Delete
    Public Function InitializeRSSMediaDeleteData() As MyCommandItemCollection
        Dim C_ As New MyCommandItemCollection
        C_.ExtractDataOfSelectedItemOnly = False
        C_.IsEndOfBranch = True
        C_.CurrentlySelectedItemIndex = -1
        Dim I_ As Integer = -1
        Dim sp_ As Integer = 3
        I_ += 1
        sp_ += 1
        ReDim Preserve C_.Item(I_)
        ' The shared item's Index and SyntaxPosition are set just below from this list's own
        ' counters, because its place depends on the list it joins.
        C_.Item(I_) = _RSS_MediaName_Shared_Switch.InitializeRSSMediaNameSharedSwitchData()
        C_.Item(I_).Index = I_
        C_.Item(I_).SyntaxPosition = sp_


        Dim tempC_MyCommandItem As MyCommandItem = Functions.InitializeMyCommandItem

        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Copy Set To Delete"
        tempC_MyCommandItem.Switch = "/copyset:"
        tempC_MyCommandItem.IsRequired = True
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempC_MyCommandItem.ConcatenateTextValueToPrevText = True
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
        ' I_ holds the last zero-based slot, so Count is one more: 2 + 1 = 3 here.
        C_.Count = I_ + 1

        Return C_
    End Function

End Module
