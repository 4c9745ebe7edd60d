' Builds the option list for the volume delete command: a shared volume-name item from
' _RSS_VolumeName_Shared_Switch, a required "/rule:" text item, and help last. Items are appended
' with ReDim Preserve, with Index tracking the slot and SyntaxPosition starting at 4. They sit at
' 0/4, 1/5 and 2/6, and Count is 3.
Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports System.Environment
Module RSS_Volume_Delete
    Public Function InitializeRSSVolumeDeleteData() As MyCommandItemCollection
        Dim C_ As New MyCommandItemCollection
        C_.ExtractDataOfSelectedItemOnly = False
        C_.IsEndOfBranch = True
        C_.CurrentlySelectedItemIndex = -1
        Dim I_ As Integer = -1
        Dim sp_ As Integer = 3
        I_ += 1
        sp_ += 1
        ReDim Preserve C_.Item(I_)
        ' The shared item is placed first and given this list's Index and position right after,
        ' the same way the media lists handle their media-name item.
        C_.Item(I_) = _RSS_VolumeName_Shared_Switch.InitializeRSSVolumeNameSharedSwitchData()
        C_.Item(I_).Index = I_
        C_.Item(I_).SyntaxPosition = sp_


        Dim tempC_MyCommandItem As MyCommandItem = Functions.InitializeMyCommandItem

        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Rule"
        tempC_MyCommandItem.Switch = "/rule:"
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
        ' The last slot is 2, so Count is 3.
        C_.Count = I_ + 1

        Return C_
    End Function

End Module
