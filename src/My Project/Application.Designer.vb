Namespace My
    Partial Friend Class MyApplication
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            ' Under Mono, GDI text rendering leaves the text of Form1's bordered labels undrawn.
            Global.System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(True)
            Me.MainForm = Global.CLEO_Remover.Form1
        End Sub
    End Class
End Namespace
