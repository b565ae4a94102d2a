''' <summary>
''' Runs Form1's jobs as the program does, on a host prepared by stubs/windows-host (see README).
''' </summary>
Public Class Form1Tests
    Const Regpath As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"

    Shared Sub New()
        ' Mono shows a modal dialog for an exception in an event handler; the test fails instead.
        AddHandler Application.ThreadException, Sub(sender, e) Throw New InvalidOperationException("Unhandled in Form1", e.Exception)
    End Sub

    ''' <summary>Shows Form1 with the Windows principal that My.Application gives the program.</summary>
    Private Shared Function ShownForm() As Form1
        ' Show raises Load, so the form's startup work runs under this principal before the form
        ' is returned.
        Threading.Thread.CurrentPrincipal = New WindowsPrincipal(WindowsIdentity.GetCurrent())
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>Runs the action and returns the text of each message box it shows, closing each one.</summary>
    Private Shared Function Messages(ByVal action As Action) As List(Of String)
        Dim shown As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread, and it also ticks inside the message loop
        ' of a modal box, so the boxes can be read and closed while the action is still blocked in
        ' its click handler.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                           ' The text comes from the box's non-public UIAMessage
                                           ' property, read by reflection.
                                           shown.Add(box.GetType().GetProperty("UIAMessage", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box, Nothing).ToString())
                                           box.Close()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub DrivGivesEachDriveItsBitInTheMask()
        Using form As New Form1()
            ' Each letter gets one bit, counting up from A: A is bit 0 (1), D is bit 3 (8), and Z
            ' is bit 25 (2^25 = 33554432).
            Assert.Equal(1, form.Driv("A:\"))
            Assert.Equal(8, form.Driv("D:\"))
            Assert.Equal(33554432, form.Driv("Z:\"))
        End Using
    End Sub

    <Fact>
    Public Sub LoadListsTheFixedDrivesAndSelectsTheFirst()
        Using form = ShownForm()
            Dim combo = CType(form.Controls("comboBox1"), ComboBox)
            ' On this host the fixed drives include the root "/".
            Assert.Contains("/", combo.Items.Cast(Of String))
            Assert.Equal(combo.Items(0), combo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UnlockDeletesTheValueAndRestartsTheShell()
        ' 8 is the bit for D:\, so a drive is marked locked before Unlock is clicked.
        Registry.CurrentUser.OpenSubKey(Regpath, True).SetValue("NoViewOnDrive", 8, RegistryValueKind.DWord)
        ' The IDs already running are recorded so that a restarted shell can be spotted as an
        ' explorer process with a new ID.
        Dim before = Process.GetProcessesByName("explorer").Select(Function(p) p.Id).ToList()
        Using form = ShownForm()
            Assert.Equal({"Drive was successful UnLocked"}, Messages(AddressOf CType(form.Controls("buttonUnlock"), Button).PerformClick))
        End Using
        Assert.Null(Registry.CurrentUser.OpenSubKey(Regpath).GetValue("NoViewOnDrive"))
        ' Waits up to 5000 ms for the new explorer process to appear.
        Assert.True(Threading.SpinWait.SpinUntil(Function() Process.GetProcessesByName("explorer").Any(Function(p) Not before.Contains(p.Id)), 5000))
    End Sub

    <Fact>
    Public Sub UnlockWithNoValueOrKeySaysNoDriveIsLocked()
        ' Passing False makes this succeed even when the value is already absent.
        Registry.CurrentUser.OpenSubKey(Regpath, True).DeleteValue("NoViewOnDrive", False)
        Using form = ShownForm()
            Dim unlock = CType(form.Controls("buttonUnlock"), Button)
            Assert.Equal({"There is No Locked Drive"}, Messages(AddressOf unlock.PerformClick))
            ' Removing the whole key checks the second case, where the key itself is missing.
            Registry.CurrentUser.DeleteSubKey(Regpath)
            Try
                Assert.Equal({"There is No Locked Drive"}, Messages(AddressOf unlock.PerformClick))
            Finally
                ' The key is recreated so that later tests calling OpenSubKey(Regpath, True) do
                ' not get Nothing.
                Registry.CurrentUser.CreateSubKey(Regpath)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TypingInTheDriveListIsBlocked()
        Using form = ShownForm()
            Dim combo = CType(form.Controls("comboBox1"), ComboBox)
            Dim press As New KeyPressEventArgs("Z"c)
            ' OnKeyPress is protected, so it is invoked by reflection to raise KeyPress as real
            ' typing would.
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(combo, {press})
            Assert.True(press.Handled)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheForm()
        ' No Using block here: closing a shown form disposes it, which IsDisposed confirms.
        Dim form = ShownForm()
        Dim menu = CType(CType(form.Controls("MenuStrip1"), MenuStrip).Items(0), ToolStripMenuItem)
        menu.DropDownItems(0).PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
End Class
