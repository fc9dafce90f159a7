Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.SaveMySettingsOnExit = True
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New Global.System.Windows.Forms.Form()
            Me.MainForm.Controls.Add(New Global.System.Windows.Forms.PropertyGrid() With {.Dock = Global.System.Windows.Forms.DockStyle.Fill, .SelectedObject = My.Settings})
        End Sub
    End Class
End Namespace
