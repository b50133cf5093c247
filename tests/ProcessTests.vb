Imports System.Diagnostics
Imports System.IO
Imports Xunit

''' <summary>Jobs that end the process, run on the built program as a child on the same display.</summary>
Public Class ProcessTests
    Public Sub New()
        ' Forms that earlier tests closed leave the display only once this process handles its messages.
        Windows.Forms.Application.DoEvents()
    End Sub

    Private Function Start(folder As String) As Process
        Dim info As New ProcessStartInfo("mono", Path.Combine(folder, "NKD.exe")) With {.UseShellExecute = False}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    ''' <summary>Runs xdotool, given up after 30 seconds, and returns what it printed.</summary>
    Private Function XDoTool(arguments As String) As String
        Dim info As New ProcessStartInfo("timeout", "30 xdotool " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using tool = Process.Start(info)
            Dim output = tool.StandardOutput.ReadToEnd().Trim()
            tool.WaitForExit()
            Return output
        End Using
    End Function

    <Fact>
    Public Sub BeendenEndsTheProgram()
        Using program = Start(AppDomain.CurrentDomain.BaseDirectory)
            Dim window = XDoTool("search --sync --onlyvisible --name ""^Namenskarten Druck$""")
            Assert.False(program.HasExited)
            ' Beenden's middle: GroupBox5 at 816, 401, the button at 6, 17 inside it, 140 by 23, in
            ' the 984 by 471 form, which Mono scales to its font.
            Dim geometry = XDoTool("getwindowgeometry --shell " & window).Split(ChrW(10)).
                ToDictionary(Function(line) line.Split("="c)(0), Function(line) CInt(line.Split("="c)(1)))
            XDoTool("mousemove --window " & window & " " & geometry("WIDTH") * 892 \ 984 & " " &
                    geometry("HEIGHT") * 429 \ 471 & " click 1")
            Assert.True(program.WaitForExit(20000))
        End Using
    End Sub

    <Fact>
    Public Sub MissingFontFolderEndsTheProgram()
        Dim folder = Path.Combine(Path.GetTempPath(), "NKD-" & Guid.NewGuid().ToString())
        Directory.CreateDirectory(folder)
        For Each file In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll").Concat(
                Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "NKD.exe*"))
            IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)))
        Next
        Using program = Start(folder)
            Dim message = XDoTool("search --sync --onlyvisible --name ""^Fehler$""")
            Assert.False(program.HasExited)
            XDoTool("windowfocus --sync " & message & " key Return")
            Assert.True(program.WaitForExit(20000))
        End Using
        Directory.Delete(folder, True)
    End Sub
End Class
