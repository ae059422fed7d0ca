Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend Class MyApplication
        
        Private WithEvents MyDomain As AppDomain = AppDomain.CurrentDomain
        
        Private Function MyDomain_AssemblyResolve(ByVal sender As Object, ByVal args As ResolveEventArgs) As System.Reflection.Assembly Handles MyDomain.AssemblyResolve
            Dim assemblyPath As String = AppDomain.CurrentDomain.BaseDirectory & "COM_DLL\" & args.Name.Split(","c)(0) & ".dll"
            If System.IO.File.Exists(assemblyPath) Then
                Return System.Reflection.Assembly.LoadFile(assemblyPath)
            Else
                Return Nothing
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = false
            Me.EnableVisualStyles = false
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Cashpro7_DBKomp.frmKomp
        End Sub
    End Class
End Namespace
