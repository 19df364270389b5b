Option Strict On
Option Explicit On

Namespace My
    
    'NOTE: This file is auto-generated; do not modify it directly.  To make changes,
    ' or if you encounter build errors in this file, go to the Project Designer
    ' (go to Project Properties or double-click the My Project node in
    ' Solution Explorer), and make changes on the Application tab.
    '
    Partial Friend Class MyApplication
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = false
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub
        
        ''' <summary>
        ''' The menu form that both Menu buttons return to is not in this program; the start stands
        ''' in for it: the argument Johntemp opens the member screen, anything else the results.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            If Me.CommandLineArgs.Contains("Johntemp") Then
                Me.MainForm = Global.VelriRel.Johntemp
            Else
                Me.MainForm = Global.VelriRel.RaceResults
            End If
        End Sub
    End Class
End Namespace
