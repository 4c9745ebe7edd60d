' Builds the option list for the media synchronize command: a required copy-set text item, a
' "/wait" check box, and help last. Unlike the delete, recreate-master and show lists, it has no
' shared media-name item. The copy-set item therefore takes slot 0 and position 4, the remaining
' items sit at 1/5 and 2/6, and Count is 3.
Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports System.Environment
Module RSS_Media_Synchronize
    Public Function InitializeRSSMediaSynchronizeData() As MyCommandItemCollection
        Dim C_ As New MyCommandItemCollection
        C_.ExtractDataOfSelectedItemOnly = False
        C_.IsEndOfBranch = True
        C_.CurrentlySelectedItemIndex = -1
        Dim I_ As Integer = -1
        Dim sp_ As Integer = 3
        ' Initialized before the first increment because slot 0 is built here rather than taken
        ' from a shared builder.
        Dim tempC_MyCommandItem As MyCommandItem = Functions.InitializeMyCommandItem

        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Copy Set"
        tempC_MyCommandItem.Switch = "/copyset:"
        tempC_MyCommandItem.IsRequired = True
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' In all of these lists, every text item whose switch ends in a colon also sets
        ' ConcatenateTextValueToPrevText; keep the two together when adding one.
        tempC_MyCommandItem.ConcatenateTextValueToPrevText = True
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem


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
        ' The last slot is 2, so Count is 3.
        C_.Count = I_ + 1

        Return C_
    End Function

End Module
