' Builds the option list for the volume job command: the shared volume-name item, a required
' "/type:" combo box with three choices, "/run" and "/cancel" check boxes that exclude each other,
' a "/wait" check box tied to "/run" by a dependency policy, and help last. Items are appended
' with ReDim Preserve. Index follows the slot and SyntaxPosition starts at 4, so help lands at
' slot 5, position 9, and Count is 6.
Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports System.Environment
Module RSS_Volume_Job
    Public Function InitializeRSSVolumeJobData() As MyCommandItemCollection
        Dim C_ As New MyCommandItemCollection
        C_.ExtractDataOfSelectedItemOnly = False
        C_.IsEndOfBranch = True
        C_.CurrentlySelectedItemIndex = -1
        Dim I_ As Integer = -1
        Dim sp_ As Integer = 3
        I_ += 1
        sp_ += 1
        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = _RSS_VolumeName_Shared_Switch.InitializeRSSVolumeNameSharedSwitchData()
        C_.Item(I_).Index = I_
        C_.Item(I_).SyntaxPosition = sp_


        Dim tempC_MyCommandItem As MyCommandItem = Functions.InitializeMyCommandItem

        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Type"
        tempC_MyCommandItem.Switch = "/type:"
        tempC_MyCommandItem.IsRequired = True
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' A VB array size is given as its upper index, so (2) makes three elements, 0 to 2,
        ' matching the Count of 3 below. Adding a choice means raising both.
        tempC_MyCommandItem.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        tempC_MyCommandItem.ComboBoxItems.Count = 3
        ' Each choice pairs the text shown in the list with its Switch text. Indexes 0 to 2 must
        ' stay within the array just created.
        tempC_MyCommandItem.ComboBoxItems.Item(0).DisplayName = "Creat free space."
        tempC_MyCommandItem.ComboBoxItems.Item(0).Switch = "createfreespace"
        tempC_MyCommandItem.ComboBoxItems.Item(1).DisplayName = "Copy files."
        tempC_MyCommandItem.ComboBoxItems.Item(1).Switch = "copyfiles"
        tempC_MyCommandItem.ComboBoxItems.Item(2).DisplayName = "Validate."
        tempC_MyCommandItem.ComboBoxItems.Item(2).Switch = "validate"
        tempC_MyCommandItem.ConcatenateTextValueToPrevText = True
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem

        ' The variable was reassigned to a fresh item above, so the combo box already stored in
        ' slot 1 is not touched.
        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Run Specified Job"
        ' Run and cancel each name the other's switch in ExclusiveList, so the pair is symmetric.
        ' A change to either switch string has to be mirrored in the other item.
        tempC_MyCommandItem.ExclusiveList = "/cancel-"
        tempC_MyCommandItem.Switch = "/run"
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
        tempC_MyCommandItem.DisplayName = "Cancel Specified Job"
        tempC_MyCommandItem.ExclusiveList = "/run-"
        tempC_MyCommandItem.Switch = "/cancel"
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
        tempC_MyCommandItem.DisplayName = "Synchronous Mode"
        ' The policy names "/run", spelled as in the run item's Switch field. The same form
        ' appears on "/recursive" in the volume manage list.
        tempC_MyCommandItem.DependencyPolicies = "/run^14~24"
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
        ' Slot 5 is help, so Count is 6.
        C_.Count = I_ + 1

        Return C_
    End Function

End Module
