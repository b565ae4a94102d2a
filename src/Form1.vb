Public Class Form1
    Dim regkey As Microsoft.Win32.RegistryKey
    ''' <summary>
    ''' Explorer policy key under the current user's hive. Both the lock and unlock handlers work on
    ''' its NoViewOnDrive value.
    ''' </summary>
    Dim Regpath As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"
    Dim OsDrive As String
    Dim DriveDword As Integer
    ''' <summary>
    ''' Holds the mask most recently computed by Driv. It is a field, so its value carries over
    ''' between calls instead of starting fresh each time.
    ''' </summary>
    Dim Loc As Integer

    Private Sub buttonLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonLock.Click
        OsDrive = System.IO.Path.GetPathRoot(Environment.SystemDirectory)
        If comboBox1.Text.Length > 0 Then
            ' GetPathRoot gives the same "C:\" form that the drive list holds, so plain string
            ' equality is enough to refuse the system drive.
            If OsDrive <> comboBox1.Text Then
                DriveDword = Driv(comboBox1.Text)
                regkey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Regpath)
                ' Writing the DWord replaces any earlier mask, so only the most recently locked
                ' drive stays hidden.
                regkey.SetValue("NoViewOnDrive", DriveDword, Microsoft.Win32.RegistryValueKind.DWord)
                regkey.Close()
                MessageBox.Show("Drive was successful Locked")
                ' Explorer is ended and then started again hidden, so the restarted shell reads
                ' the changed policy.
                For Each p As Process In Process.GetProcessesByName("explorer")
                    p.Kill()
                Next p
                Shell("explorer.exe", AppWinStyle.Hide)
            Else
                MessageBox.Show("You cannot Lock this drive because it contains your operating system", "Error")
            End If
        Else
            MessageBox.Show("Please select a drive to Lock")
        End If
    End Sub

    ''' <summary>
    ''' Maps a root such as "D:\" to the bit for its letter, with A as bit 0. "D:\" is the fourth
    ''' letter, giving 2^3 = 8, and "Z:\" gives 2^25 = 33554432. A root that matches no branch
    ''' returns whatever Loc already held, which is 0 before any match.
    ''' </summary>
    Function Driv(ByVal Drive As String) As Integer
        If Drive = "A:\" Then
            Loc = 1
        ElseIf Drive = "B:\" Then
            Loc = 2
        ElseIf Drive = "C:\" Then
            Loc = 4
        ElseIf Drive = "D:\" Then
            Loc = 8
        ElseIf Drive = "E:\" Then
            Loc = 16
        ElseIf Drive = "F:\" Then
            Loc = 32
        ElseIf Drive = "G:\" Then
            Loc = 64
        ElseIf Drive = "H:\" Then
            Loc = 128
        ElseIf Drive = "I:\" Then
            Loc = 256
        ElseIf Drive = "J:\" Then
            Loc = 512
        ElseIf Drive = "K:\" Then
            Loc = 1024
        ElseIf Drive = "L:\" Then
            Loc = 2048
        ElseIf Drive = "M:\" Then
            Loc = 4096
        ElseIf Drive = "N:\" Then
            Loc = 8192
        ElseIf Drive = "O:\" Then
            Loc = 16384
        ElseIf Drive = "P:\" Then
            Loc = 32768
        ElseIf Drive = "Q:\" Then
            Loc = 65536
        ElseIf Drive = "R:\" Then
            Loc = 131072
        ElseIf Drive = "S:\" Then
            Loc = 262144
        ElseIf Drive = "T:\" Then
            Loc = 524288
        ElseIf Drive = "U:\" Then
            Loc = 1048576
        ElseIf Drive = "V:\" Then
            Loc = 2097152
        ElseIf Drive = "W:\" Then
            Loc = 4194304
        ElseIf Drive = "X:\" Then
            Loc = 8388608
        ElseIf Drive = "Y:\" Then
            Loc = 16777216
        ElseIf Drive = "Z:\" Then
            Loc = 33554432
        End If
        Return Loc
    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only members of the administrators role get the drive list. Anyone else sees a message,
        ' and End then stops the program at once.
        If My.User.IsInRole("administrators") Then
            Dim Drive As String
            Dim DI As System.IO.DriveInfo
            For Each Drive In Environment.GetLogicalDrives
                DI = New System.IO.DriveInfo(Drive)
                ' Only removable and fixed drives are offered. Network, optical and RAM-disk
                ' drives are left out.
                If (DI.DriveType = IO.DriveType.Removable) Or (DI.DriveType = IO.DriveType.Fixed) Then
                    comboBox1.Items.Add(Drive)
                End If
            Next
            ' Preselects the first listed drive, so the lock button has a value without any
            ' typing.
            comboBox1.SelectedIndex = 0
            comboBox1.Text = comboBox1.SelectedItem.ToString
        Else
            MessageBox.Show("Administrators access rights are required.", "Not Administrator")
            End
        End If
    End Sub

    Private Sub buttonUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonUnlock.Click
        regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Regpath, True)
        ' Deletes only when the key and value exist, so a missing one reports "No Locked Drive".
        If regkey IsNot Nothing AndAlso regkey.GetValue("NoViewOnDrive") IsNot Nothing Then
            ' Deleting the whole value unhides every drive in the mask. Explorer is then restarted
            ' the same way as in the lock path.
            regkey.DeleteValue("NoViewOnDrive")
            MessageBox.Show("Drive was successful UnLocked")
            For Each p As Process In Process.GetProcessesByName("explorer")
                p.Kill()
            Next p
            Shell("explorer.exe", AppWinStyle.Hide)
        Else
            MessageBox.Show("There is No Locked Drive")
        End If
        ' OpenSubKey returns Nothing when the key is absent, so the close is guarded and runs
        ' after either branch.
        If regkey IsNot Nothing Then regkey.Close()
    End Sub

    Private Sub comboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles comboBox1.KeyPress
        ' Marking every keystroke as handled stops typed keys from changing the text, so the
        ' choice comes from the list.
        e.Handled = True
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the address with the system's default handler for it.
        System.Diagnostics.Process.Start("http://updates.example/")
    End Sub
End Class
