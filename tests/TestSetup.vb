<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main form once for the tests, as My.Application does (Windows principal,
''' visual styles), with the quick tutor and the freeware message turned off so that no dialog
''' waits for a click. The handle is made before Show: under the test host Mono's Form.Show
''' otherwise fails to attach the main menu.
''' </summary>
Module TestSetup

    Public ReadOnly Property MainForm As VellaRen.Form1
        Get
            Static started_ As Boolean
            Dim form_ As VellaRen.Form1 = VellaRen.My.MyProject.Forms.Form1
            If Not started_ Then
                started_ = True
                VellaRen.My.MySettings.Default.QuickTutorEnabled = False
                VellaRen.My.MySettings.Default.FreewareMessageDisplayed = True
                AppDomain.CurrentDomain.SetPrincipalPolicy(Security.Principal.PrincipalPolicy.WindowsPrincipal)
                Application.EnableVisualStyles()
                Dim handle_ As IntPtr = form_.Handle
                form_.Show()
                Application.DoEvents()
            End If
            Return form_
        End Get
    End Property

End Module
