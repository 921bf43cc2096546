Imports System.ComponentModel

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>One test for each job of Form1, as the program starts it, then the rules they rest on.</summary>
Public Class Form1Tests
    Inherits Driver

    ''' <summary>
    ''' With integer division each half is rounded down on its own, so a 1920×1080 screen and a
    ''' 400-wide Panel1 give Left = 960 − 200 = 760. Label4 must end 35 pixels above Panel1, and
    ''' Panel3 must start 55 pixels above the bottom edge.
    ''' </summary>
    <Fact>
    Sub StartFillsTheScreenWithTheControlsCentred()
        Dim form = Started()
        Dim screen = System.Windows.Forms.Screen.PrimaryScreen.Bounds
        Assert.Equal(New Rectangle(0, 0, screen.Width, screen.Height), form.Bounds)
        Assert.Equal(screen.Width \ 2 - form.Panel1.Width \ 2, form.Panel1.Left)
        Assert.Equal(screen.Height \ 2 - form.Panel1.Height \ 2, form.Panel1.Top)
        Assert.Equal(form.Panel1.Top - 35 - form.Label4.Height, form.Label4.Top)
        Assert.Equal(screen.Height - 55, form.Panel3.Top)
    End Sub

    <Fact>
    Sub OldWindowsWarningBlinksAndAsks()
        Dim form = Started()
        ' blinks records the current colour and then pumps for up to two seconds, waiting for any
        ' change. True means the label is still changing colour over time.
        Dim blinks = Function()
                         Dim colour = form.Label19.ForeColor
                         Return Pump(Function() form.Label19.ForeColor <> colour, 2000)
                     End Function
        ' Whether the start shows the warning depends on the version number of this machine's kernel.
        Assert.True(Not form.Label19.Visible OrElse blinks())
        ' Hovering stops the blinking and holds the label at White. Leaving the label starts the
        ' blinking again.
        Raise(form.Label19, "MouseEnter")
        Assert.Equal(Color.White, form.Label19.ForeColor)
        Assert.False(blinks())
        Raise(form.Label19, "MouseLeave")
        Assert.True(blinks())
        ' The click must bring up exactly one message box, captioned 警告. Answering No must leave
        ' the form open.
        Assert.Equal({"警告"}, Answering(DialogResult.No, Sub() Raise(form.Label19, "Click")))
        Assert.True(form.Visible)
    End Sub

    <Theory>
    <InlineData("PictureBox1", "正在重启", 1)>
    <InlineData("PictureBox2", "正在关机", 2)>
    Sub FastRestartAndShutDownCallNtdll(picture As String, status As String, number As Integer)
        ' With no saved value the form takes the ntdll path, the same as a saved "1".
        SaveChoice(Nothing)
        Dim form = Started()
        Raise(form.Controls.Find(picture, True)(0), "Click")
        Assert.False(form.Panel1.Visible)
        Assert.True(form.Label5.Visible)
        ' StartsWith is used because the status animation keeps adding dots to Label5's text.
        Assert.StartsWith(status, form.Label5.Text)
        ' Reported waits until both lines are logged. The array comparison also checks their
        ' order: the privilege call must come before NtShutdownSystem.
        Assert.Equal({"RtlAdjustPrivilege(19, 1, 0)", $"NtShutdownSystem({number})"}, Reported(2))
    End Sub

    <Theory>
    <InlineData("PictureBox1", "shutdown.exe -r -t 00")>
    <InlineData("PictureBox2", "shutdown.exe -s -t 00")>
    Sub OrdinaryRestartAndShutDownRunShutdownExe(picture As String, command As String)
        ' A saved "0" selects shutdown.exe. Unlike the ntdll path, the form then stays on its main
        ' view and shows no status text.
        SaveChoice("0")
        Dim form = Started()
        Raise(form.Controls.Find(picture, True)(0), "Click")
        Assert.Equal({command}, Reported(1))
        Assert.True(form.Panel1.Visible)
        Assert.False(form.Label5.Visible)
    End Sub

    <Fact>
    Sub HibernateRunsShutdownExeAndCloses()
        Dim form = Started()
        ' Hibernating closes the form, so Driver.Dispose, which skips forms that are already
        ' disposed, has nothing left to do.
        Raise(form.PictureBox3, "Click")
        Assert.Equal({"shutdown.exe /h"}, Reported(1))
        Assert.True(form.IsDisposed)
    End Sub

    <Theory>
    <InlineData("PictureBox1", "cq")>
    <InlineData("PictureBox2", "gj")>
    <InlineData("PictureBox3", "xm")>
    Sub HoverSwapsThePictures(picture As String, name As String)
        Dim form = Started()
        Dim box = CType(form.Controls.Find(picture, True)(0), PictureBox)
        ' Only the top-left pixel is compared, which is enough to tell the two images apart.
        Dim shade = Function(image As Image) CType(image, Bitmap).GetPixel(0, 0)
        Dim normal = shade(Global.PelbeFen.My.Resources.ResourceManager.GetObject(name & "_pt"))
        Assert.Equal(normal, shade(box.Image))
        Raise(box, "MouseEnter")
        Assert.Equal(shade(Global.PelbeFen.My.Resources.ResourceManager.GetObject(name & "_yr")), shade(box.Image))
        ' This guards against _pt and _yr sharing that pixel, which would make the swap check
        ' above prove nothing.
        Assert.NotEqual(normal, shade(box.Image))
        Raise(box, "MouseLeave")
        Assert.Equal(normal, shade(box.Image))
    End Sub

    <Fact>
    Sub AboutShowsItsTextAndBackRestores()
        Dim form = Started()
        ' While the about text shows, Label3 and Label8 are disabled so no other view can open on
        ' top. Label10 is the way back.
        Raise(form.Label7, "Click")
        Assert.True(form.Label9.Visible AndAlso form.Label10.Visible)
        Assert.False(form.Panel1.Visible OrElse form.Label3.Enabled OrElse form.Label8.Enabled)
        Raise(form.Label10, "Click")
        Assert.True(form.Panel1.Visible AndAlso form.Label4.Visible AndAlso form.Label3.Enabled AndAlso form.Label7.Enabled)
        Assert.False(form.Label9.Visible OrElse form.Label10.Visible)
    End Sub

    <Fact>
    Sub ShareLinksOpenTheirUrls()
        Dim form = Started()
        ' The share view reuses Label10 as its back control.
        Raise(form.Label8, "Click")
        Assert.True(form.Panel2.Visible AndAlso form.Label15.Visible AndAlso form.Label10.Visible)
        Assert.False(form.Panel1.Visible)
        ' Mono 6 throws this from Process.Start for any URL, so it shows that the link asked for one.
        For Each link In {form.Label11, form.Label12, form.Label13, form.Label14}
            Assert.Contains("Process.Start", Assert.Throws(Of Win32Exception)(Sub() Raise(link, "Click")).StackTrace)
        Next
    End Sub

    <Fact>
    Sub DonateOpensThePaymentUrl()
        Dim form = Started()
        Raise(form.Label18, "Click")
        ' Label18 is disabled while its own view is open.
        Assert.True(form.Label16.Visible AndAlso form.Label17.Visible AndAlso form.Label10.Visible)
        Assert.False(form.Panel1.Visible OrElse form.Label18.Enabled)
        Assert.Contains("Process.Start", Assert.Throws(Of Win32Exception)(Sub() Raise(form.Label17, "Click")).StackTrace)
    End Sub

    <Fact>
    Sub OptionsPreselectAndSaveTheChoice()
        ' Saving "0" beforehand means RadioButton2 must be preselected when Label3 opens the
        ' options.
        SaveChoice("0")
        Dim form = Started()
        Raise(form.Label3, "Click")
        Assert.True(form.Panel4.Visible AndAlso form.RadioButton2.Checked)
        form.RadioButton1.Checked = True
        Raise(form.Label2, "Click")
        Assert.Equal("1", SavedChoice())
        Assert.True(form.Panel1.Visible)
        Assert.False(form.Panel4.Visible)
        form.Close()

        ' Started builds a new Form1 through OnCreateMainForm, so the preselection here must come
        ' from the saved value rather than from the closed form's state.
        form = Started()
        Raise(form.Label3, "Click")
        Assert.True(form.RadioButton1.Checked)
        form.RadioButton2.Checked = True
        Raise(form.Label2, "Click")
        Assert.Equal("0", SavedChoice())
        ' The same form follows the saved choice at once.
        Raise(form.Label3, "Click")
        Assert.True(form.RadioButton2.Checked)
        ' With "0" saved, shutting down must log the shutdown.exe command instead of the ntdll
        ' calls.
        Raise(form.PictureBox2, "Click")
        Assert.Equal({"shutdown.exe -s -t 00"}, Reported(1))
    End Sub

    <Fact>
    Sub StatusAnimationCyclesItsDots()
        SaveChoice(Nothing)
        Dim form = Started()
        Raise(form.PictureBox2, "Click")
        ' The dots grow from one to four and then restart from none. The last step checks the wrap
        ' around, and each step may take up to two seconds.
        For Each status In {"正在关机.", "正在关机..", "正在关机...", "正在关机....", "正在关机", "正在关机."}
            Assert.True(Pump(Function() form.Label5.Text = status, 2000), status)
        Next
    End Sub

    <Fact>
    Sub ClickOnTheMainViewAndDeactivateClose()
        Dim form = Started()
        ' Clicking the form in the about view is ignored. Once Label10 has gone back to the main
        ' view, the same click closes it.
        Raise(form.Label7, "Click")
        Raise(form, "Click")
        Assert.False(form.IsDisposed)
        Raise(form.Label10, "Click")
        Raise(form, "Click")
        Assert.True(form.IsDisposed)

        form = Started()
        ' Losing activation closes the form from the main view.
        Raise(form, "Deactivate")
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Sub AnySavedChoiceButZeroKeepsTheFastPath()
        ' A saved value other than "0", like this one, still preselects RadioButton1, the fast
        ' ntdll path.
        SaveChoice("anything else")
        Dim form = Started()
        Raise(form.Label3, "Click")
        Assert.True(form.RadioButton1.Checked)
    End Sub
End Class
