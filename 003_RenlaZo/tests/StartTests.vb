Imports System.Runtime.InteropServices

Public Class StartTests

    ''' <summary>
    ''' Starts the built program as a separate process and talks to the X server through Xlib and
    ''' xdotool, because the end of the registration dialog has to be seen from outside the program.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure XClientMessageEvent
        Public type As Integer
        Public serial As IntPtr
        Public sendEvent As Integer
        Public display As IntPtr
        Public window As IntPtr
        Public messageType As IntPtr
        Public format As Integer
        ''' <summary>
        ''' The array is marshalled inline as 17 longs, so each instance needs exactly 17 elements,
        ''' as CloseWindow allocates with New Long(16).
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=17)> Public data As Long()
    End Structure

    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XInternAtom Lib "libX11.so.6" (ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Integer) As IntPtr
    Private Declare Function XSendEvent Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByVal propagate As Integer, ByVal mask As IntPtr, ByRef e As XClientMessageEvent) As Integer
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (ByVal display As IntPtr) As Integer

    ''' <summary>
    ''' Closes a window as its close box does: WM_DELETE_WINDOW.
    ''' </summary>
    Private Shared Sub CloseWindow(ByVal window As Long)
        Dim display As IntPtr = XOpenDisplay(IntPtr.Zero)
        ' Event type 33 is X11's ClientMessage, and format 32 makes the receiver read data as
        ' 32-bit items.
        Dim e As New XClientMessageEvent With {.type = 33, .window = New IntPtr(window), .format = 32, .data = New Long(16) {}}
        e.messageType = XInternAtom(display, "WM_PROTOCOLS", 0)
        ' A WM_PROTOCOLS message that carries WM_DELETE_WINDOW in data(0) is the ICCCM close
        ' request. With onlyIfExists 0, XInternAtom creates either atom if it is missing.
        e.data(0) = XInternAtom(display, "WM_DELETE_WINDOW", 0).ToInt64()
        XSendEvent(display, e.window, 0, IntPtr.Zero, e)
        ' XCloseDisplay flushes the queued XSendEvent; without that call the request may never
        ' leave.
        XCloseDisplay(display)
    End Sub

    Private Shared Function Windows(ByVal title As String) As String()
        Dim search As Process = Process.Start(New ProcessStartInfo("xdotool", "search --name """ & title & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim found As String = search.StandardOutput.ReadToEnd()
        search.WaitForExit()
        ' One window id per output line; RemoveEmptyEntries drops the empty entry after the
        ' trailing newline, and no match gives an empty array.
        Return found.Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Run as a new user runs it, the program shows the registration dialog and ends (-1) when it
    ''' is closed unregistered: the main form never comes.
    ''' </summary>
    <Fact>
    Public Sub J1_StartStopsUnregistered()
        Dim info As New ProcessStartInfo("mono", "RenlaZo.exe") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        ' MONO_IOMAP=all lets Mono resolve the program's paths regardless of case and backslashes.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        ' Windows already open with this title are set aside, so only the new process's dialog is
        ' counted.
        Dim before As String() = Windows("registration required")
        Using program As Process = Process.Start(info)
            Dim dialog As String() = {}
            Dim waited As New Stopwatch
            waited.Start()
            Do While dialog.Length = 0 And waited.ElapsedMilliseconds < 60000
                Threading.Thread.Sleep(500)
                dialog = Windows("registration required").Except(before).ToArray()
            Loop
            Assert.NotEmpty(dialog)
            Threading.Thread.Sleep(1000)
            CloseWindow(Long.Parse(dialog(0)))
            ' Killing after 30 s keeps a hung program from outliving the test, and the second
            ' WaitForExit makes ExitCode readable.
            If Not program.WaitForExit(30000) Then program.Kill()
            program.WaitForExit()
            ' An exit code of -1 reads as 255 because the process status keeps only its low byte.
            Assert.Equal(255, program.ExitCode)
        End Using
    End Sub

    ''' <summary>
    ''' The registration dialog shows the request code and refuses a wrong registration code.
    ''' </summary>
    <Fact>
    Public Sub J2_RegistrationDialogRefusesWrongCode()
        Dim dialog As New frmRegister
        dialog.Show()
        Application.DoEvents()
        Assert.Same(dialog, GlobalVars.regCtl.Parent)
        ' Concatenating with "" turns a Nothing result into an empty string before the comparison.
        Assert.Equal("" & RegistrationLib.Utility.ToVisualFormat(RegistrationLib.RegistrationInfo.GetMachineUniqueID(False)), GlobalVars.regCtl.lblRequestCode.Text)

        Field(Of TextBox)(GlobalVars.regCtl, "txtRegCode").Text = "AAAA-BBBB-CCCC-DDDD-EEEE-FFFF"
        Dim messages As List(Of String) = Answering(Sub() Raise(Field(Of Label)(GlobalVars.regCtl, "lblHere2"), "Click"))
        Assert.Equal({"Invalid code"}, messages)
        Assert.False(GlobalVars.regCtl.IsRegistered())
        Assert.True(dialog.Visible)
        ' Disposing a form disposes its child controls, so the shared regCtl is removed first and
        ' stays usable by later tests.
        dialog.Controls.Remove(GlobalVars.regCtl)
        dialog.Close()
    End Sub

End Class
