''' <summary>
''' Builds the top level of the printer and fax tree with nine command roots. Seven run a print
''' management script through Cscript, and two run Lpr and Lpq directly. Each root grows the item
''' array by one with ReDim Preserve, gets its display text and switch, and receives the collection
''' returned by its own builder module. Before every builder call, the shared
''' globalNextSyntaxPosition_ is set back to 1, so all subtrees start numbering from the same point.
''' Count is written once, after the last root.
''' </summary>
Module PrinterAndFax_Management
    ''' <summary>
    ''' Builds the top level of the printer and fax tree, one root per tool, in the order listed,
    ''' the same way Hardware_Management builds the hardware tree.
    ''' </summary>
    Function InitializePrinterAndFaxVirtualListviewTrEE_Items() As MyCommandItemCollection
        InitializePrinterAndFaxVirtualListviewTrEE_Items = Nothing
        With InitializePrinterAndFaxVirtualListviewTrEE_Items
            ' The root list uses True here, unlike the leaf option lists, which set it to False.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            ' Counter holds the last filled slot, and starting it at -1 makes the first increment
            ' land on slot 0.
            Dim Counter As Integer = -1
            ' SyntaxPosition is never advanced in this function, so all nine roots share position
            ' 1.
            Dim SyntaxPosition As Integer = 1
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ' Each block grows the array by exactly one slot and keeps the roots already added.
            ' Counter is both the new slot and the entry's Index, so the first root is Index 0 and
            ' the ninth is Index 8.
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Printer jobs"
            .Item(Counter).FullName = "Printer job management script"
            .Item(Counter).Description = "pause, resume, cancel and list print jobs"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            ' The switch carries both the script host and the script file, so this root yields
            ' "Cscript Prnjobs.vbs" as one piece ahead of its sub commands.
            .Item(Counter).Switch = "Cscript Prnjobs.vbs"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            ' This reset must stay ahead of the builder call on the next line. Without it, each
            ' subtree would start from whatever position the previous builder advanced the shared
            ' counter to, instead of from 1.
            globalNextSyntaxPosition_ = SyntaxPosition
            ' The sub builder's collection is stored on this root. Whatever the builder leaves in
            ' globalNextSyntaxPosition_ is overwritten by the reset in the next block.
            .Item(Counter).SubCommandsCollection = PrinterJobs.InitializePrinterJobsData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ' Each root repeats the whole block, including the Counter increment and the global
            ' reset, so a new root needs all of these steps.
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Printer manager"
            .Item(Counter).FullName = "Printer management script"
            .Item(Counter).Description = "add, delete and list printers and printer connections, and set and show the default printer"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Cscript Prnmngr.vbs"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            globalNextSyntaxPosition_ = SyntaxPosition
            .Item(Counter).SubCommandsCollection = PrinterManager.InitializePrinterManagerData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Printer config"
            .Item(Counter).FullName = "Printer configuration script"
            .Item(Counter).Description = "configure or display the configuration of a printer"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Cscript Prncnfg.vbs"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            globalNextSyntaxPosition_ = SyntaxPosition
            .Item(Counter).SubCommandsCollection = PrinterConfig.InitializePrinterConfigData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Printer driver"
            .Item(Counter).FullName = "Printer driver management script"
            .Item(Counter).Description = "add, delete and list printer drivers"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Cscript Prndrvr.vbs"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            globalNextSyntaxPosition_ = SyntaxPosition
            .Item(Counter).SubCommandsCollection = PrinterDriver.InitializePrinterDriverData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Printer port"
            .Item(Counter).FullName = "Printer port management script"
            .Item(Counter).Description = "create, delete, list and configure standard TCP/IP printer ports"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Cscript Prnport.vbs"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            globalNextSyntaxPosition_ = SyntaxPosition
            .Item(Counter).SubCommandsCollection = PrinterPort.InitializePrinterPortData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Printer queue"
            .Item(Counter).FullName = "Printer queue control script"
            .Item(Counter).Description = "pause or resume a printer, clear its queue and print a test page"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Cscript Prnqctl.vbs"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            globalNextSyntaxPosition_ = SyntaxPosition
            .Item(Counter).SubCommandsCollection = PrnQctl.InitializePrnQctlData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Publish printer"
            .Item(Counter).FullName = "Publish printer script"
            .Item(Counter).Description = "publish a printer to active directory"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Cscript Pubprn.vbs"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            globalNextSyntaxPosition_ = SyntaxPosition
            .Item(Counter).SubCommandsCollection = PublishPrinter.InitializePublishPrinterData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Lpr"
            .Item(Counter).FullName = "Line printer remote"
            .Item(Counter).Description = "send a file to a computer running a line printer daemon (LPD) server in preparation for printing"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            ' Unlike the script roots above, Lpr and Lpq are invoked by name without Cscript.
            .Item(Counter).Switch = "Lpr"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            globalNextSyntaxPosition_ = SyntaxPosition
            .Item(Counter).SubCommandsCollection = Lpr.InitializeLprData()
            '''''''''''''''''''''''''''''''''''''''''''
            Counter += 1
            ReDim Preserve .Item(Counter)
            .Item(Counter).DisplayName = "Lpq"
            .Item(Counter).FullName = "Line printer queue"
            .Item(Counter).Description = "display the status of a print queue on a computer running a line printer daemon (LPD) server"
            .Item(Counter).SyntaxPosition = SyntaxPosition
            .Item(Counter).Switch = "Lpq"
            .Item(Counter).Index = Counter
            .Item(Counter).IsCommandRoot = True
            globalNextSyntaxPosition_ = SyntaxPosition
            .Item(Counter).SubCommandsCollection = LpQuery.InitializeLpQueryData()
            ' Count is set only here, after the last root. Counter is 8 at this point, which gives
            ' 9, so this line must stay below the final block.
            .Count = Counter + 1
        End With
    End Function
End Module
