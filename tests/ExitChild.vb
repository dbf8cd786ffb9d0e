Imports ghChart_Sample

''' <summary>
''' The program as Sub Main runs it, choosing File > Exit once its window is open: the Exit test
''' runs it as a process of its own, since Exit ends the process.
''' </summary>
Module ExitChild
    Sub Main()
        Dim t As New Timer With {.Interval = 500, .Enabled = True}
        AddHandler t.Tick, Sub() CType(Application.OpenForms(0), frmMain).mnuFExit.PerformClick()
        frmMain.Main()
        ' Reached only when Exit left the process running.
        Environment.Exit(3)
    End Sub
End Module
