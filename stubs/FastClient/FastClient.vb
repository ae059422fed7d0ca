' STAND-IN for FastClient.exe, the remote-support client that Fernwartung starts. The real client
' is a host program that is not rebuilt: this opens one maximized window that says what it stands
' in for, and does nothing else.
Imports System.Windows.Forms

Module FastClient

    Sub Main()
        Dim frm As New Form With {.Text = "FastClient", .WindowState = FormWindowState.Maximized}
        frm.Controls.Add(New Label With {.Text = "Stand-in for the FastClient remote-support client.", .Dock = DockStyle.Fill, .TextAlign = Drawing.ContentAlignment.MiddleCenter})
        Application.Run(frm)
    End Sub

End Module
