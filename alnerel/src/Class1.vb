''' <summary>
''' The program's way into the library. Init sets what the command builders read, then each getter
''' builds one category's command tree; Form1_Load calls them in the order of the program's
''' GetMyCommandTreeName. The getters whose roots read globalNextSyntaxPosition_ before setting it
''' start it at the roots' position 1 (0 for the disk root, which raises it by one itself), so a
''' tree's option positions do not depend on the trees built before it.
''' </summary>
Public Class Class1

    ''' <summary>
    ''' Sets the colours and the shared drop-down lists before any tree is built.
    ''' </summary>
    Public Sub Init()
        ' Builders copy these colours into each item's PermanentBgColor while they build, for
        ' example group 2 for text boxes and the help colour for Help entries, so a tree built
        ' before Init keeps the default empty colour.
        globalItemGroup_1_BackgroundColoR_ = Color.FromArgb(230, 240, 255)
        globalItemGroup_2_BackgroundColoR_ = Color.FromArgb(230, 255, 230)
        globalItemGroup_3_BackgroundColoR_ = Color.FromArgb(255, 240, 220)
        globalItemGroup_4_BackgroundColoR_ = Color.FromArgb(245, 230, 255)
        globalItemGroup_5_BackgroundColoR_ = Color.FromArgb(255, 230, 235)
        globalItemGroup_6_BackgroundColoR_ = Color.FromArgb(230, 250, 250)
        globalGroupItemTitleBackColoR_ = Color.FromArgb(200, 215, 235)
        globalItemIsBeingChangedBackColoR_ = Color.FromArgb(255, 255, 200)
        globalGroupOptionalItemTitleBackColoR_ = Color.FromArgb(220, 225, 235)
        globalBackColoR_ = Color.White
        globalNodeItemBackColoR_ = Color.White
        globalHelpItemBackgroundColoR_ = Color.FromArgb(255, 255, 150)

        ' Each list opens with a call that passes True before its first entry, and each entry
        ' takes the value of the next plain call; keep that pairing when adding a list.
        IncrementComboIndex(True)
        ' Yes is added before No, so it takes the lower of the two indexes; the same order holds
        ' for each pair below.
        SetComboBoxData(yesNoCombO_, "Yes", "yes", IncrementComboIndex())
        SetComboBoxData(yesNoCombO_, "No", "no", IncrementComboIndex())
        IncrementComboIndex(True)
        SetComboBoxData(enabledDisabledCombo_, "Enabled", "enabled", IncrementComboIndex())
        SetComboBoxData(enabledDisabledCombo_, "Disabled", "disabled", IncrementComboIndex())
        IncrementComboIndex(True)
        SetComboBoxData(enableDisableCombo_, "Enable", "enable", IncrementComboIndex())
        SetComboBoxData(enableDisableCombo_, "Disable", "disable", IncrementComboIndex())
        IncrementComboIndex(True)
        SetComboBoxData(onOffCombO_, "On", "on", IncrementComboIndex())
        SetComboBoxData(onOffCombO_, "Off", "off", IncrementComboIndex())
        IncrementComboIndex(True)
        SetComboBoxData(trueFalseCombO_, "True", "true", IncrementComboIndex())
        SetComboBoxData(trueFalseCombO_, "False", "false", IncrementComboIndex())
    End Sub

    ''' <summary>
    ''' The AD initializer fills the module field ADCommandsVirtualListviewTrEE_ instead of
    ''' returning a tree, so this getter sets the position, builds into that field and hands the
    ''' field back.
    ''' </summary>
    Public Function GetADMgmtCommandTree() As MyCommandItemCollection
        globalNextSyntaxPosition_ = 1
        InitializeADCommandsListvieTreE_Items()
        Return ADCommandsVirtualListviewTrEE_
    End Function

    ''' <summary>
    ''' The shared position is left untouched here, so this builder sees whatever value the
    ''' previously called getter left; that is why Form1_Load's call order matters.
    ''' </summary>
    Public Function GetAvailabilityAndScalabilityMgmtCommandTree() As MyCommandItemCollection
        Return InitializeAvailabilityAndScalabilityVirtualListviewTrEE_Items()
    End Function

    Public Function GetDiskMgmtCommandTree() As MyCommandItemCollection
        globalNextSyntaxPosition_ = 0
        Return InitializeDiskMgmtVirtualListviewTrEE_Items()
    End Function

    Public Function GetFileAndFolderMgmtCommandTree() As MyCommandItemCollection
        globalNextSyntaxPosition_ = 1
        Return InitializeFileAndFolderVirtualListviewTrEE_Items()
    End Function

    Public Function GetHardwareMgmtCommandTree() As MyCommandItemCollection
        Return InitializeHardwareVirtualListviewTrEE_Items()
    End Function

    Public Function GetInternetMgmtCommandTree() As MyCommandItemCollection
        Return InitializeInternetMgmtToolsVirtualListviewTrEE_Items()
    End Function

    ''' <summary>
    ''' Like the AD getter, the initializer fills NetCommandsVirtualListviewTrEE_ and returns
    ''' nothing, so each call rebuilds that field and this getter returns it; no position is set
    ''' first.
    ''' </summary>
    Public Function GetNetworkMgmtCommandTree() As MyCommandItemCollection
        InitializeNetCommandsListvieTreE_Items()
        Return NetCommandsVirtualListviewTrEE_
    End Function

    Public Function GetPerformanceMonitoringMgmtCommandTree() As MyCommandItemCollection
        Return InitializePerformanceMonitoringVirtualListviewTrEE_Items()
    End Function

    Public Function GetPrinterAndFaxMgmtCommandTree() As MyCommandItemCollection
        Return InitializePrinterAndFaxVirtualListviewTrEE_Items()
    End Function

    Public Function GetProcessAndServicesMgmtCommandTree() As MyCommandItemCollection
        InitializeProcessAndServicesVirtualListviewTrEE_Items()
        Return ProcessAndServicesVirtualListviewTrEE_
    End Function

    ''' <summary>
    ''' The security and system getters follow the same steps as the AD getter: reset the position
    ''' to 1, fill the module field, then return it.
    ''' </summary>
    Public Function GetSecurityMgmtCommandTree() As MyCommandItemCollection
        globalNextSyntaxPosition_ = 1
        InitializeSecurityMgmtVirtualListviewTrEE_Items()
        Return SecurityMgmtVirtualListviewTrEE_
    End Function

    Public Function GetSystemMgmtCommandTree() As MyCommandItemCollection
        globalNextSyntaxPosition_ = 1
        InitializeSysMgmtToolsVirtualListviewTrEE_Items()
        Return SysMgmtToolsVirtualListviewTrEE_
    End Function

End Class
