Namespace WindowsApplication1
''' <summary>
''' Each button click joins a fixed relative path to the application's base directory and hands the
''' result to the shell, which opens installers, tools, a video, an image or a folder. The handlers
''' share no state and can run in any order. None of them waits for the started program or catches a
''' failure, so a missing path surfaces as an unhandled exception from that click.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Relative paths resolve against the executable's folder, wherever the launcher is started from.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Process.Start opens the file through its associated program, and throws if the path does
        ' not exist.
        System.Diagnostics.Process.Start(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "driver\Auto.mp4"))

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The returned Process is discarded, so the launcher keeps running while the installer
        ' runs on its own.
        System.Diagnostics.Process.Start(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "driver\jre-7u55-windows-i586.exe"))

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        System.Diagnostics.Process.Start(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "driver\python-3.5.1.exe"))

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' A folder path opens it in a file browser.
        System.Diagnostics.Process.Start(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tools\system_files"))
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Nothing checks whether an instance is already running, so each click starts another one.
        System.Diagnostics.Process.Start(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tools\Unpack.exe"))
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        System.Diagnostics.Process.Start(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tools\Repack.exe"))
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        System.Diagnostics.Process.Start(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tools\DAT-Repack"))
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        System.Diagnostics.Process.Start(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tools\Unpack_S.exe"))
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' VB string literals have no escape sequences, so \n and \g are ordinary folder names
        ' here, not a newline or other escape.
        System.Diagnostics.Process.Start(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tools\bin\n\g\g\g\Thx.png"))
    End Sub

End Class
End Namespace
