''' <summary>
''' Checks that each Form1 button starts the file at its paired path in the program's folder: an
''' executable script placed there writes its own $0 into the current directory, which is a fresh
''' temporary folder during the click, and that text must equal the full path.
''' </summary>
Public Class ButtonTests

    ' In the program's folder, a double with its run bit stands at the button's path and records, in
    ' a fresh working folder, the path it was started by.
    <Theory>
    <InlineData("Button1", "driver/Auto.mp4")>
    <InlineData("Button2", "driver/jre-7u55-windows-i586.exe")>
    <InlineData("Button3", "driver/python-3.5.1.exe")>
    <InlineData("Button4", "tools/system_files")>
    <InlineData("Button5", "tools/Unpack.exe")>
    <InlineData("Button6", "tools/Repack.exe")>
    <InlineData("Button7", "tools/DAT-Repack")>
    <InlineData("Button8", "tools/Unpack_S.exe")>
    <InlineData("Button9", "tools/bin/n/g/g/g/Thx.png")>
    Public Sub Button_starts_its_path(button As String, target As String)
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim testDouble As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, target)
        Directory.CreateDirectory(folder)
        Directory.CreateDirectory(Path.GetDirectoryName(testDouble))
        ' Writing started.tmp and then renaming it means the poll below never reads a partial
        ' marker.
        File.WriteAllText(testDouble, "#!/bin/sh" & vbLf & "echo ""$0"" > started.tmp && mv started.tmp started" & vbLf)
        Process.Start("chmod", "+x " & testDouble).WaitForExit()
        Dim previous As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = folder
        Try
            Using form As New WindowsApplication1.Form1()
                form.Show()
                CType(form.Controls(button), Button).PerformClick()
            End Using
        Finally
            ' Restored even when the click throws, so later tests keep their working directory.
            Environment.CurrentDirectory = previous
        End Try
        Dim started As String = Path.Combine(folder, "started")
        Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
        ' The started process runs on its own; after 10 s without a marker, ReadAllText throws and
        ' the case fails.
        While Not File.Exists(started) AndAlso DateTime.Now < deadline
            Threading.Thread.Sleep(50)
        End While
        File.Delete(testDouble)
        Assert.Equal(testDouble, File.ReadAllText(started).Trim())
    End Sub

End Class
