''' <summary>
''' Shows a full-screen power menu that drops in from above the screen and offers restart, shut down
''' and hibernate, along with a few secondary views and a settings page. Each view change follows
''' one pattern: Wup slides the form off the top on the UI thread, the handler swaps which panels
''' and labels are visible, and a worker thread runs Wdown to bring the form back with a bounce. The
''' fastshutdown flag decides how restart and shut down run: through ntdll calls with an animated
''' status text, or through shutdown.exe. It is read from the current user's registry when the form
''' is constructed and rewritten by the settings page. Losing focus, or clicking the backdrop on the
''' main view, slides the form away and closes it.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' True while a xptipssub loop should keep blinking Label19; hovering over the label clears it
    ''' so the loop ends.
    ''' </summary>
    Dim xptips As Boolean
    ''' <summary>
    ''' Primary screen size, read once when the form is built. Every position set in Form1_Load and
    ''' every slide distance depends on these two values.
    ''' </summary>
    Dim Sheight As Short = Screen.PrimaryScreen.Bounds.Height
    Dim Swidth As Short = Screen.PrimaryScreen.Bounds.Width
    ''' <summary>
    ''' Base status text that Timer1_Tick animates with trailing dots. Wsleep, Wshutdown and
    ''' Wrestart set it before they enable the timer.
    ''' </summary>
    Dim fsinfo As String
    ' Wdown holds this while it moves the form, so slides that quick clicks start take turns.
    Dim slidelock As New Object
    ''' <summary>
    ''' Filled when the form is constructed, before Form1_Load runs. True sends PictureBox1 and
    ''' PictureBox2 clicks to Wrestart and Wshutdown, and False sends them to shutdown.exe.
    ''' </summary>
    Dim fastshutdown As Boolean = checkshutdownway()
    ''' <summary>
    ''' Both ntdll entry points are called only from mypower, which runs on its own thread.
    ''' </summary>
    Public Declare Function RtlAdjustPrivilege Lib "ntdll.dll" (ByVal Privilege As IntPtr, ByVal NewValue As Integer, ByVal NewThread As Integer, ByRef OldValue As Integer) As Integer
    Public Declare Function NtShutdownSystem Lib "ntdll.dll" (ByVal ShutdownNumber As Integer) As Integer


    ''' <summary>
    ''' Sizes the form to the whole screen and parks it one screen height above the visible area, so
    ''' the first Wdown slides it into view. Controls are centred with integer halves: on a 1920 px
    ''' wide screen, a 400 px wide panel gets Left = 960 - 200 = 760.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Wdown, panelmove and xptipssub move the form and recolour labels from worker threads.
        ' This turns off the cross-thread check that would otherwise throw on those calls.
        CheckForIllegalCrossThreadCalls = False
        Top = -Sheight
        Left = 0
        Width = Swidth
        Height = Sheight
        ' Panel1, Panel2 and Panel4 share the same centre point, and the view handlers switch
        ' which of them is visible.
        Panel1.Top = (Sheight \ 2) - (Panel1.Height \ 2)
        Panel1.Left = (Swidth \ 2) - (Panel1.Width \ 2)
        Panel2.Top = (Sheight \ 2) - (Panel2.Height \ 2)
        Panel2.Left = (Swidth \ 2) - (Panel2.Width \ 2)
        Panel4.Top = (Sheight \ 2) - (Panel4.Height \ 2)
        Panel4.Left = (Swidth \ 2) - (Panel4.Width \ 2)
        Label4.Top = (Panel1.Top - 35) - Label4.Height
        Label4.Left = (Swidth \ 2) - (Label4.Width \ 2)
        Label5.Top = (Sheight \ 2) - (Label5.Height \ 2)
        Label5.Left = (Swidth \ 2) - (Label5.Width \ 2)
        Panel3.Left = (Swidth \ 2) - (Panel3.Width \ 2)
        ' Panel3 is centred across the width but pinned 55 px above the bottom edge.
        Panel3.Top = (Sheight) - (55)
        Label10.Top = (Sheight \ 2) + (Label9.Height \ 2) + (13)
        Label10.Left = (Swidth \ 2) - (Label10.Width \ 2)
        Label15.Top = (Sheight \ 2) - (Panel2.Height \ 2) - (44)
        Label15.Left = (Swidth \ 2) - (Label15.Width \ 2)
        Label16.Top = (Sheight \ 2) - (Label16.Height \ 2)
        Label16.Left = (Swidth \ 2) - (Label16.Width \ 2)
        Label17.Top = (Sheight \ 2) + (Label16.Height \ 2) + (18)
        Label17.Left = (Swidth \ 2) - (Label17.Width \ 2)
        Label9.Top = (Sheight \ 2) - (Label9.Height \ 2)
        Label9.Left = (Swidth \ 2) - (Label9.Width \ 2)
        Label19.Top = (Sheight \ 2) + (Panel1.Top \ 2) + (12)
        Label19.Left = (Swidth \ 2) - (Label19.Width \ 2)
        ' Takes the 22nd character of the OS version text as the major version digit. In
        ' "Microsoft Windows NT 5.1..." that character is "5", which compares below 6, so the
        ' warning label appears, its blinking thread starts and the question box opens.
        If Strings.Right(Strings.Left(Environment.OSVersion.ToString, 22), 1) < 6 Then
            Label19.Visible = True
            Dim ts As New Threading.Thread(Sub() xptipssub()) With {.IsBackground = True}
            xptips = True
            ts.Start()
            Dim result = MessageBox.Show("您的系统版本低于Windows NT 6.0(XP及以下),强烈不建议在此环境下运行本软件!" & vbNewLine & "Windows NT 6.0 以下系统执行效率过低可能影响本软件视觉效果及功能" & vbNewLine & "您可以访问Microsoft网站获取更多有关新版本操作系统的信息(注意:Microsoft Windows并不是一个免费软件)。" & vbNewLine & "您是否要访问Microsoft网站查看相关信息？", "警告", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            ' Yes opens the information page and closes the menu. No keeps the menu running, with
            ' the warning label still blinking.
            If result = DialogResult.Yes Then
                Process.Start("http://windows.microsoft.com/zh-CN/windows7/products/home")
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shakes Panel1 sideways on the calling thread. Each pass moves it left 1+2+3+4 = 10 px and
    ''' then right by the same 10 px, so it ends where it began. Four passes of eight 10 ms sleeps
    ''' take about 320 ms, plus drawing time.
    ''' </summary>
    Private Sub panelmove()
        For i = 1 To 4
            Panel1.Left -= 1
            Threading.Thread.Sleep(10)
            Panel1.Left -= 2
            Threading.Thread.Sleep(10)
            Panel1.Left -= 3
            Threading.Thread.Sleep(10)
            Panel1.Left -= 4
            Threading.Thread.Sleep(10)
            Panel1.Left += 1
            Threading.Thread.Sleep(10)
            Panel1.Left += 2
            Threading.Thread.Sleep(10)
            Panel1.Left += 3
            Threading.Thread.Sleep(10)
            Panel1.Left += 4
            Threading.Thread.Sleep(10)
        Next


    End Sub

    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Runs after the form is first displayed, so the drop-in and the shake happen on a worker
        ' thread. This is a foreground thread, so the process stays alive until it finishes.
        Dim td As New Threading.Thread(Sub() newdownthread())
        td.Start()


    End Sub

    Private Sub Label1_Click_1(sender As Object, e As EventArgs)
        Wsleep()
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs)
        Wshutdown()
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs)
        Wrestart()

    End Sub

    ''' <summary>
    ''' Hibernates through shutdown.exe whatever fastshutdown says. The slide thread is created
    ''' first but started only after Wup and the hiding, so the menu disappears while the form is
    ''' off screen, then the form drops back as Label5 appears.
    ''' </summary>
    Private Sub Wsleep()
        Dim td As New Threading.Thread(Sub() newnormaldownthread())
        Wup()
        Panel1.Visible = False
        Label4.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label18.Visible = False
        Threading.Thread.Sleep(100)
        td.Start()
        Label5.Visible = True
        fsinfo = "正在休眠"
        Timer1.Enabled = True
        Label5.Text = "正在休眠"
        ' Shell returns without waiting for shutdown.exe, so the form closes as soon as the
        ' command has been launched.
        Shell(Environment.SystemDirectory & "\Shutdown.exe /h", AppWinStyle.Hide)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Follows the same sequence as Wsleep, but also hides Label3 and leaves the form open. mypower
    ''' runs on its own thread with False, which selects the shut-down code.
    ''' </summary>
    Private Sub Wshutdown()
        Dim th As New Threading.Thread(Sub() newnormaldownthread())
        Wup()
        Panel1.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label18.Visible = False
        Threading.Thread.Sleep(100)
        th.Start()
        Label5.Visible = True
        fsinfo = "正在关机"
        Timer1.Enabled = True
        Label5.Text = "正在关机"
        ' mypower is started through the parameterised Thread.Start, and the Boolean arrives as
        ' its argument.
        Dim mythread As New Threading.Thread(AddressOf mypower)
        mythread.Start(False)
    End Sub
    ''' <summary>
    ''' Mirrors Wshutdown but passes True to mypower, which selects the restart code.
    ''' </summary>
    Private Sub Wrestart()
        Dim th As New Threading.Thread(Sub() newnormaldownthread())
        Wup()
        Panel1.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label18.Visible = False
        Threading.Thread.Sleep(100)
        th.Start()
        Label5.Visible = True
        fsinfo = "正在重启"
        Timer1.Enabled = True
        Label5.Text = "正在重启"
        Dim mythread As New Threading.Thread(AddressOf mypower)
        mythread.Start(True)
    End Sub
    ''' <summary>
    ''' Cycles Label5 through five states, the base text with zero to four dots: "X" → "X." → "X.."
    ''' → "X..." → "X...." → "X". Text that matches none of them, such as text set before fsinfo, is
    ''' left unchanged.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Select Case Label5.Text
            Case fsinfo
                Label5.Text = fsinfo & "."
            Case fsinfo & "."
                Label5.Text = fsinfo & ".."
            Case fsinfo & ".."
                Label5.Text = fsinfo & "..."
            Case fsinfo & "..."
                Label5.Text = fsinfo & "...."
            Case fsinfo & "...."
                Label5.Text = fsinfo
        End Select

    End Sub

    ''' <summary>
    ''' Clicking the backdrop dismisses the menu only on the main view, where Panel1 is visible. On
    ''' the other views the click does nothing.
    ''' </summary>
    Private Sub Form1_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        If Panel1.Visible = True Then
            Wup()
            Me.Close()
        End If
    End Sub

    Private Sub Label7_MouseEnter(sender As Object, e As EventArgs) Handles Label7.MouseEnter
        Label7.ForeColor = Color.Yellow
    End Sub

    Private Sub Label7_MouseLeave(sender As Object, e As EventArgs) Handles Label7.MouseLeave
        Label7.ForeColor = Color.White
    End Sub

    Private Sub Label8_MouseEnter(sender As Object, e As EventArgs) Handles Label8.MouseEnter
        Label8.ForeColor = Color.Yellow
    End Sub

    Private Sub Label8_MouseLeave(sender As Object, e As EventArgs) Handles Label8.MouseLeave
        Label8.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Opens the Label9/Label10 view. Label3, Label7, Label8 and Label18 are disabled rather than
    ''' hidden, so they cannot open another view on top of this one; Label10_Click turns them back
    ''' on.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        Dim td As New Threading.Thread(Sub() newnormaldownthread())
        Wup()
        Panel1.Visible = False
        Label4.Visible = False
        Label9.Visible = True
        Label10.Visible = True
        Label3.Enabled = False
        Label7.Enabled = False
        Label8.Enabled = False
        Label18.Enabled = False
        Threading.Thread.Sleep(100)
        td.Start()
    End Sub

    ''' <summary>
    ''' Returns to the main view. It resets every panel and label that Label7_Click, Label8_Click,
    ''' Label18_Click and Label3_Click_1 change, so it works whichever of them opened the current
    ''' view.
    ''' </summary>
    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        Dim th As New Threading.Thread(Sub() newnormaldownthread())
        Wup()
        Panel1.Visible = True
        Panel2.Visible = False
        Label3.Enabled = True
        Panel4.Visible = False
        Label4.Visible = True
        Label9.Visible = False
        Label10.Visible = False
        Label15.Visible = False
        Label7.Enabled = True
        Label8.Enabled = True
        Label16.Visible = False
        Label17.Visible = False
        Label18.Enabled = True
        Threading.Thread.Sleep(100)
        th.Start()
    End Sub

    Private Sub Label10_MouseEnter(sender As Object, e As EventArgs) Handles Label10.MouseEnter
        Label10.ForeColor = Color.Yellow
    End Sub

    Private Sub Label10_MouseLeave(sender As Object, e As EventArgs) Handles Label10.MouseLeave
        Label10.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Each of the four share labels opens a fixed web address in the default browser through
    ''' Process.Start.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        Process.Start("http://sns.qzone.qq.com/cgi-bin/qzshare/cgi_qzshare_onekey?url=http%3A%2F%2Fapp.example&title=%E5%BF%AB%E5%85%B3%E5%A4%A9%E4%BD%BF-%E5%B0%8F%E5%B7%A7%E5%AE%89%E5%85%A8%E7%9A%84%E7%BB%BF%E8%89%B2%E5%BF%AB%E9%80%9F%E5%85%B3%E6%9C%BA%E8%BD%AF%E4%BB%B6&pics=&summary=")
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        Process.Start("http://v.t.sina.com.cn/share/share.php?title=%E5%BF%AB%E5%85%B3%E5%A4%A9%E4%BD%BF-%E5%B0%8F%E5%B7%A7%E5%AE%89%E5%85%A8%E7%9A%84%E7%BB%BF%E8%89%B2%E5%BF%AB%E9%80%9F%E5%85%B3%E6%9C%BA%E8%BD%AF%E4%BB%B6%20%20&url=http%3A%2F%2Fapp.example&source=bookmark&appkey=YOUR_SINA_APP_KEY&pic=&ralateUid=")
    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click

        Process.Start("http://share.v.t.qq.com/index.php?c=share&a=index&title=%E5%BF%AB%E5%85%B3%E5%A4%A9%E4%BD%BF-%E5%B0%8F%E5%B7%A7%E5%AE%89%E5%85%A8%E7%9A%84%E7%BB%BF%E8%89%B2%E5%BF%AB%E9%80%9F%E5%85%B3%E6%9C%BA%E8%BD%AF%E4%BB%B6%20&url=http%3A%2F%2Fapp.example&appkey=YOUR_QQ_APP_KEY&site=&pic=")

    End Sub

    Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click
        Process.Start("http://tieba.baidu.com/i/app/open_share_api?link=http%3A%2F%2Fapp.example")

    End Sub
    ''' <summary>
    ''' Opens the Panel2 view, with Label15 as its heading and Label10 to go back.
    ''' </summary>
    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        Dim td As New Threading.Thread(Sub() newnormaldownthread())
        Wup()
        Panel1.Visible = False
        Label4.Visible = False
        Label8.Enabled = False
        Label7.Enabled = False
        Label3.Enabled = False
        Label10.Visible = True
        Panel2.Visible = True
        Label15.Visible = True
        Label18.Enabled = False
        Threading.Thread.Sleep(100)
        td.Start()
    End Sub

    Private Sub Label11_MouseEnter(sender As Object, e As EventArgs) Handles Label11.MouseEnter
        Label11.ForeColor = Color.Yellow
    End Sub

    Private Sub Label11_MouseLeave(sender As Object, e As EventArgs) Handles Label11.MouseLeave
        Label11.ForeColor = Color.White
    End Sub

    Private Sub Label12_MouseEnter(sender As Object, e As EventArgs) Handles Label12.MouseEnter
        Label12.ForeColor = Color.Yellow
    End Sub

    Private Sub Label12_MouseLeave(sender As Object, e As EventArgs) Handles Label12.MouseLeave
        Label12.ForeColor = Color.White
    End Sub

    Private Sub Label13_MouseEnter(sender As Object, e As EventArgs) Handles Label13.MouseEnter
        Label13.ForeColor = Color.Yellow
    End Sub

    Private Sub Label13_MouseLeave(sender As Object, e As EventArgs) Handles Label13.MouseLeave
        Label13.ForeColor = Color.White
    End Sub

    Private Sub Label14_MouseEnter(sender As Object, e As EventArgs) Handles Label14.MouseEnter
        Label14.ForeColor = Color.Yellow
    End Sub

    Private Sub Label14_MouseLeave(sender As Object, e As EventArgs) Handles Label14.MouseLeave
        Label14.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Slides the form up in 4 px steps on the calling thread until Top reaches or passes -Sheight.
    ''' Starting from 0 on a 1080 px screen, that is 270 steps ending exactly at -1080. Callers run
    ''' it before changing visibility, so those changes happen off screen.
    ''' </summary>
    Private Sub Wup()
        While Me.Top > -Sheight
            Me.Top -= 4
        End While
    End Sub
    ''' <summary>
    ''' First it drops in 4 px steps until Top is 0 or a little past it. Then it rises 1 px at a
    ''' time to a fifth of the screen height, and after 50 ms settles back to exactly 0. For
    ''' example, with a height of 1080 it bounces up to -216. The last loop steps by 1 and no
    ''' other slide runs meanwhile, so the &lt;&gt; 0 test always ends.
    ''' </summary>
    Private Sub Wdown()
        SyncLock slidelock
            While Me.Top < 0
                Me.Top += 4
            End While
            ' CInt rounds the fifth: a height of 1024 gives 204.8, so the bounce peaks at -205.
            While Me.Top > -CInt(Sheight * 0.2)
                Me.Top -= 1
            End While
            System.Threading.Thread.Sleep(50)
            While Me.Top <> 0
                Me.Top += 1
            End While
        End SyncLock

    End Sub

    Private Sub Label17_MouseEnter(sender As Object, e As EventArgs) Handles Label17.MouseEnter
        Label17.ForeColor = Color.Yellow
    End Sub

    Private Sub Label17_MouseLeave(sender As Object, e As EventArgs) Handles Label17.MouseLeave
        Label17.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Opens a fixed payment page in the default browser.
    ''' </summary>
    Private Sub Label17_Click(sender As Object, e As EventArgs) Handles Label17.Click
        Process.Start("https://me.alipay.com/example-user")
    End Sub

    ''' <summary>
    ''' Opens the Label16/Label17 view and disables the menu labels the same way Label7_Click does.
    ''' </summary>
    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click
        Dim td As New Threading.Thread(Sub() newnormaldownthread())
        Wup()
        Panel1.Visible = False
        Label4.Visible = False
        Label16.Visible = True
        Label17.Visible = True
        Label10.Visible = True
        Label18.Enabled = False
        Label3.Enabled = False
        Label7.Enabled = False
        Label8.Enabled = False
        Threading.Thread.Sleep(100)
        td.Start()
    End Sub

    Private Sub Label18_MouseEnter(sender As Object, e As EventArgs) Handles Label18.MouseEnter
        Label18.ForeColor = Color.Yellow
    End Sub

    Private Sub Label18_MouseLeave(sender As Object, e As EventArgs) Handles Label18.MouseLeave
        Label18.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Entry point of the power thread. Both branches make the same RtlAdjustPrivilege call first,
    ''' and the previous value it writes into i is not used. The only difference is the code passed
    ''' to NtShutdownSystem: 1 when restart is True, 2 otherwise.
    ''' </summary>
    Private Sub mypower(restart As Boolean)
        Dim i As Integer
        If restart = True Then
            RtlAdjustPrivilege(19, 1, 0, i)
            NtShutdownSystem(1)
        Else
            RtlAdjustPrivilege(19, 1, 0, i)
            NtShutdownSystem(2)
        End If
    End Sub
    Private Sub Label19_Click(sender As Object, e As EventArgs) Handles Label19.Click
        ' The warning takes the focus, and the form must not close under it.
        RemoveHandler Deactivate, AddressOf Form1_Deactivate
        Dim result = MessageBox.Show("您的系统版本低于Windows NT 6.0(XP及以下),强烈不建议在此环境下运行本软件!" & vbNewLine & "Windows NT 6.0 以下系统执行效率过低可能影响本软件视觉效果及功能" & vbNewLine & "您可以访问Microsoft网站获取更多有关新版本操作系统的信息(注意:Microsoft Windows并不是一个免费软件)。" & vbNewLine & "您是否要访问Microsoft网站查看相关信息？", "警告", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        AddHandler Deactivate, AddressOf Form1_Deactivate
        ' Yes opens the information page and closes the form; No leaves everything as it was.
        If result = DialogResult.Yes Then
            Process.Start("http://windows.microsoft.com/zh-CN/windows7/products/home")
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Hovering stops the blinking. The loop checks xptips at the top of its next pass and exits,
    ''' leaving Label19 white.
    ''' </summary>
    Private Sub Label19_MouseEnter(sender As Object, e As EventArgs) Handles Label19.MouseEnter
        Label19.ForeColor = Color.White
        xptips = False
    End Sub

    ''' <summary>
    ''' Leaving the label starts a fresh blinking thread. As a background thread, it does not keep
    ''' the process alive after the form closes.
    ''' </summary>
    Private Sub Label19_MouseLeave(sender As Object, e As EventArgs) Handles Label19.MouseLeave
        Dim ts As New Threading.Thread(Sub() xptipssub()) With {.IsBackground = True}
        xptips = True
        ts.Start()
    End Sub

    ''' <summary>
    ''' Toggles Label19 between white and red every 700 ms from a worker thread. xptips is checked
    ''' once per pass, before the toggle, so a stop can take up to one sleep to be seen.
    ''' </summary>
    Private Sub xptipssub()
        While True
            If xptips = False Then
                Exit While
            End If
            ' Label19_MouseEnter sets Color.White itself, so the first pass after the mouse leaves
            ' turns the label red.
            If Label19.ForeColor = Color.White Then
                Label19.ForeColor = Color.Red
                System.Threading.Thread.Sleep(700)
            Else
                Label19.ForeColor = Color.White
                System.Threading.Thread.Sleep(700)
            End If
        End While
    End Sub

    ''' <summary>
    ''' Each picture box swaps between a hover image and a normal image from the project resources.
    ''' </summary>
    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
        PictureBox1.Image = My.Resources.cq_yr
    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.Image = My.Resources.cq_pt
    End Sub

    Private Sub PictureBox2_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox2.MouseEnter
        PictureBox2.Image = My.Resources.gj_yr

    End Sub

    Private Sub PictureBox2_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox2.MouseLeave
        PictureBox2.Image = My.Resources.gj_pt
    End Sub

    Private Sub PictureBox3_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox3.MouseEnter
        PictureBox3.Image = My.Resources.xm_yr
    End Sub

    Private Sub PictureBox3_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox3.MouseLeave
        PictureBox3.Image = My.Resources.xm_pt
    End Sub


    ''' <summary>
    ''' The fast path shows the status animation. The shutdown.exe path leaves the form as it is.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If fastshutdown Then
            Wrestart()
        Else
            Shell("shutdown.exe -r -t 00", AppWinStyle.MinimizedFocus)
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        If fastshutdown Then
            Wshutdown()
        Else
            Shell("shutdown.exe -s -t 00", AppWinStyle.MinimizedFocus)
        End If
    End Sub

    ''' <summary>
    ''' Hibernate has no ntdll path, so it always goes through Wsleep and shutdown.exe.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Wsleep()
    End Sub


    ''' <summary>
    ''' Opens the settings view on Panel4 and disables the menu labels like the other views do.
    ''' </summary>
    Private Sub Label3_Click_1(sender As Object, e As EventArgs) Handles Label3.Click
        Dim td As New Threading.Thread(Sub() newnormaldownthread())
        Wup()
        Panel1.Visible = False
        Panel4.Visible = True
        Label4.Visible = False
        Label18.Enabled = False
        Label7.Enabled = False
        Label8.Enabled = False
        Label3.Enabled = False
        ' Preselects the radio button that matches the current choice.
        Select Case fastshutdown
            Case True
                RadioButton1.Checked = True
            Case False
                RadioButton2.Checked = True
        End Select
        Threading.Thread.Sleep(100)
        td.Start()
    End Sub

    Private Sub Label3_MouseEnter(sender As Object, e As EventArgs) Handles Label3.MouseEnter
        Label3.ForeColor = Color.Yellow
    End Sub

    Private Sub Label3_MouseLeave(sender As Object, e As EventArgs) Handles Label3.MouseLeave
        Label3.ForeColor = Color.White
    End Sub

    Private Sub Label2_MouseEnter(sender As Object, e As EventArgs) Handles Label2.MouseEnter
        Label2.ForeColor = Color.Yellow
    End Sub

    Private Sub Label2_MouseLeave(sender As Object, e As EventArgs) Handles Label2.MouseLeave
        Label2.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Saves the choice from the settings view and returns to the main view. The two branches
    ''' differ only in the value stored and in the second branch also hiding Label10.
    ''' </summary>
    Private Sub Label2_Click_1(sender As Object, e As EventArgs) Handles Label2.Click
        Dim td As New Threading.Thread(Sub() newnormaldownthread())
        fastshutdown = RadioButton1.Checked
        If RadioButton1.Checked Then
            ' Writes "1" for the fast path and "0" for shutdown.exe. fastshutdown follows it at
            ' once, and checkshutdownway reads it back when a form is constructed.
            My.Computer.Registry.CurrentUser.CreateSubKey("software\tfs7.5")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\software\tfs7.5\", "callntdll", "1")
            Wup()
            Panel1.Visible = True
            Panel2.Visible = False
            Label3.Enabled = True
            Panel4.Visible = False
            Label4.Visible = True
            Label7.Enabled = True
            Label8.Enabled = True
            Label18.Enabled = True
            Threading.Thread.Sleep(100)
            td.Start()
        Else
            My.Computer.Registry.CurrentUser.CreateSubKey("software\tfs7.5")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\software\tfs7.5\", "callntdll", "0")
            Wup()
            Panel1.Visible = True
            Panel2.Visible = False
            Label3.Enabled = True
            Panel4.Visible = False
            Label4.Visible = True
            Label7.Enabled = True
            Label8.Enabled = True
            Label18.Enabled = True
            Label10.Visible = False
            Threading.Thread.Sleep(100)
            td.Start()
        End If
    End Sub

    ''' <summary>
    ''' Returns True for anything except a stored "0". A stored "1", any other value, the default 1
    ''' that GetValue returns when the value name is absent, and a missing key all select the fast
    ''' path.
    ''' </summary>
    Private Function checkshutdownway()
        Select Case My.Computer.Registry.GetValue("HKEY_CURRENT_USER\software\tfs7.5", "callntdll", 1)
            Case "0"
                Return False
            Case "1"
                Return True
            Case Else
                Return True
        End Select

    End Function

    ''' <summary>
    ''' Losing focus slides the form away and closes it, except to the warning of Label19_Click.
    ''' </summary>
    Private Sub Form1_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Wup()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Thread body for the first appearance: the drop-in with its bounce, then the Panel1 shake
    ''' once the form has settled.
    ''' </summary>
    Private Sub newdownthread()
        Wdown()
        panelmove()
    End Sub
    ''' <summary>
    ''' Thread body for every later view change: only the drop-in, with no shake.
    ''' </summary>
    Private Sub newnormaldownthread()
        Wdown()
    End Sub

End Class
