Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' Issue 3: Kilépés and closing the window without "Elrejt" save the settings and end the
''' program (its End): the real program is started in a process of its own, in a folder of its
''' own, and driven on the test display with xdotool.
''' </summary>
Public Class KilepesTeszt
    <DllImport("libX11.so.6")> Private Shared Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XInternAtom(ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XSendEvent(ByVal display As IntPtr, ByVal window As IntPtr, ByVal propagate As Boolean, ByVal mask As IntPtr, ByVal xevent As Byte()) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XCloseDisplay(ByVal display As IntPtr) As Integer
    End Function

    Private Shared Function Xdotool(ByVal args As String) As String
        Using p = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim kimenet = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return kimenet.Trim()
        End Using
    End Function

    ''' <summary>Copies the program to a folder of its own with this settings file and starts it there; returns its window.</summary>
    Private Shared Function Indit(ByVal mappa As String, ByVal beallitas As String, ByRef program As Process) As String
        Directory.CreateDirectory(mappa)
        For Each f In Directory.GetFiles(Folder)
            If f.EndsWith(".dll") Or Path.GetFileName(f).StartsWith("Szinkronizalas.exe") Or f.EndsWith("version.txt") Then File.Copy(f, Path.Combine(mappa, Path.GetFileName(f)), True)
        Next
        File.WriteAllText(Path.Combine(mappa, "szinkronizal.skr"), beallitas)
        ' Its main window is the one of that title that was not there before (this process has one too).
        Dim cim = "--name ""Nincs bejelentkezve"""
        Dim elotte = Xdotool("search " & cim).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim indito As New ProcessStartInfo("mono", "Szinkronizalas.exe") With {.WorkingDirectory = mappa, .UseShellExecute = False}
        indito.EnvironmentVariables("HOME") = mappa ' its own registry store
        program = Process.Start(indito)
        Dim ablak As String = Nothing
        Dim hatar = DateTime.Now.AddSeconds(30)
        Do While ablak Is Nothing And DateTime.Now < hatar
            Threading.Thread.Sleep(300)
            ablak = Xdotool("search --onlyvisible " & cim).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Except(elotte).FirstOrDefault()
        Loop
        Assert.NotNull(ablak)
        Threading.Thread.Sleep(1000)
        File.Delete(Path.Combine(mappa, "szinkronizal.skr"))
        Return ablak
    End Function

    ''' <summary>What the window manager sends when the window's close button is pressed (WM_DELETE_WINDOW).</summary>
    Private Shared Sub Bezar(ByVal ablak As String)
        Dim d = XOpenDisplay(IntPtr.Zero)
        Dim e(191) As Byte
        BitConverter.GetBytes(33).CopyTo(e, 0) ' ClientMessage
        BitConverter.GetBytes(CLng(ablak)).CopyTo(e, 32)
        BitConverter.GetBytes(XInternAtom(d, "WM_PROTOCOLS", False).ToInt64()).CopyTo(e, 40)
        BitConverter.GetBytes(32).CopyTo(e, 48)
        BitConverter.GetBytes(XInternAtom(d, "WM_DELETE_WINDOW", False).ToInt64()).CopyTo(e, 56)
        XSendEvent(d, New IntPtr(CLng(ablak)), False, IntPtr.Zero, e)
        XCloseDisplay(d)
    End Sub

    <Fact>
    Public Sub KilepesEsBezarasMentEsKilep()
        Dim program As Process = Nothing
        ' Default settings, but without "Elrejt", so that the window stays and closing ends the program.
        Dim beallitas = "0<>1<>2<>0<>0<>1<>True<>False<>False<>False<>False<>1<><><><><><><><><><><><><><><><>True<>True<>False<><><><>0<>False<>0<>0<>0<>0<>____False<><><><><><>"
        Dim mappa = Path.Combine(Path.GetTempPath(), "i3kilepes")
        Try
            ' Műveletek > Kilépés (the last item).
            Dim ablak = Indit(mappa, beallitas, program)
            Dim n = 0
            Do
                Xdotool("mousemove --window " & ablak & " 180 15 click 1")
                Threading.Thread.Sleep(1000)
                Xdotool("mousemove --window " & ablak & " 200 193 click 1")
                n += 1
            Loop Until program.WaitForExit(5000) Or n = 3
            Assert.True(program.HasExited)
            Assert.Equal(beallitas, File.ReadAllText(Path.Combine(mappa, "szinkronizal.skr")).TrimEnd())

            ' The window's close button.
            ablak = Indit(mappa, beallitas, program)
            Bezar(ablak)
            Assert.True(program.WaitForExit(15000))
            Assert.Equal(beallitas, File.ReadAllText(Path.Combine(mappa, "szinkronizal.skr")).TrimEnd())
        Finally
            If Not program.HasExited Then program.Kill()
            Directory.Delete(mappa, True)
        End Try
    End Sub
End Class
