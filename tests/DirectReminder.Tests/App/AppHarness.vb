Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32
Imports DirectReminder

''' <summary>
''' Runs the program's main window once for the job tests, as a user starts it: a program folder
''' with the data file made from the shipped schema, progDirectory naming it, the main form on its
''' own UI thread, and the registration check passed by its Trial button when it comes up 10 s
''' in. Tests act on the UI thread through Ui/Post and answer dialogs and message boxes the
''' program shows.
''' </summary>
Friend Module AppHarness
    Private m_form As frmDirectReminder
    Friend ProgramFolder As String

    ''' <summary>The running main form; started and taken past the registration check once.</summary>
    Friend Function Main() As frmDirectReminder
        If m_form Is Nothing Then
            TestEnv.Init()
            ProgramFolder = NewProgramFolder()
            Dim ready As New ManualResetEvent(False)
            Dim uiThread As New Thread(Sub()
                                     m_form = New frmDirectReminder()
                                     AddHandler m_form.Shown, Sub() ready.Set()
                                     Application.Run(m_form)
                                 End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
            ready.WaitOne(60000)
            ' The registration check comes 10 s in: the trial is how the program runs here.
            Dim dialog As Enclosures = WaitFor(Of Enclosures)(30)
            Ui(Sub() dialog.cmdTrial.PerformClick())
        End If
        ' The program's folder, which another test (the installer's, a second start) may have renamed.
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Lorsalin\DirectReminder\Program").SetValue("progDirectory", ProgramFolder)
        Return m_form
    End Function

    ''' <summary>A new program folder holding the data file, named by progDirectory.</summary>
    Friend Function NewProgramFolder() As String
        Dim folder As String = TestEnv.NewFolder()
        MakeDataFile(Path.Combine(folder, "DirectReminder.mad"))
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Lorsalin\DirectReminder\Program").SetValue("progDirectory", folder)
        Return folder
    End Function

    ''' <summary>Makes a data file from the shipped schema with sqlite3.</summary>
    Friend Sub MakeDataFile(ByVal file As String)
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(Path.Combine(root, "001_DirectReminder/data/DirectReminder.sql"))
            root = Path.GetDirectoryName(root)
        Loop
        Dim info As New ProcessStartInfo("sqlite3", """" & file & """")
        info.UseShellExecute = False
        info.RedirectStandardInput = True
        Using p As Process = Process.Start(info)
            p.StandardInput.Write(IO.File.ReadAllText(Path.Combine(root, "001_DirectReminder/data/DirectReminder.sql")))
            p.StandardInput.Close()
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>Runs an action on the UI thread and waits for it.</summary>
    Friend Sub Ui(ByVal action As Action)
        m_form.Invoke(action)
    End Sub

    Friend Function Ui(Of T)(ByVal f As Func(Of T)) As T
        Return CType(m_form.Invoke(f), T)
    End Function

    ''' <summary>Starts an action on the UI thread without waiting (for one that shows a dialog).</summary>
    Friend Sub Post(ByVal action As Action)
        m_form.BeginInvoke(action)
    End Sub

    ''' <summary>Waits until a form of that type is open, and returns it.</summary>
    Friend Function WaitFor(Of T As Form)(Optional ByVal seconds As Integer = 10) As T
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            Dim found As T = Ui(Function() Application.OpenForms.OfType(Of T)().FirstOrDefault())
            If found IsNot Nothing Then Return found
            Thread.Sleep(50)
        Loop While Now < until
        Throw New TimeoutException(GetType(T).Name & " did not open")
    End Function

    ''' <summary>
    ''' Waits for a message box, answers it (or just closes it) and returns its text (Mono's
    ''' MessageBoxForm).
    ''' </summary>
    Friend Function CloseMessageBox(Optional ByVal answer As DialogResult = DialogResult.None, Optional ByVal seconds As Integer = 10) As String
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            Dim text As String = Ui(Function()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                            Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                            If field IsNot Nothing Then
                                                If answer = DialogResult.None Then f.Close() Else f.DialogResult = answer
                                                Return CStr(field.GetValue(f))
                                            End If
                                        Next
                                        Return Nothing
                                    End Function)
            If text IsNot Nothing Then Return text
            Thread.Sleep(50)
        Loop While Now < until
        Throw New TimeoutException("no message box")
    End Function

    ''' <summary>Raises a control's protected On... event method, as the control does itself.</summary>
    Friend Sub Raise(ByVal ctl As Control, ByVal name As String, ByVal e As EventArgs)
        ctl.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {e.GetType()}, Nothing).Invoke(ctl, New Object() {e})
    End Sub

    ''' <summary>The data file's row of that participant, or Nothing.</summary>
    Friend Function Row(ByVal f As frmDirectReminder, ByVal owner As String) As ProgramDS.ReminderRow
        Return Ui(Function() f.ReminderTA.GetAllReminderRows().Rows.Cast(Of ProgramDS.ReminderRow).FirstOrDefault(Function(r) r.Participant = owner))
    End Function

    ''' <summary>Clicks the list's row of that participant.</summary>
    Friend Sub SelectRow(ByVal f As frmDirectReminder, ByVal owner As String)
        Ui(Sub()
               Dim item As ListViewItem = f.ReminderList.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = owner)
               item.Selected = True
               Raise(f.ReminderList, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
           End Sub)
    End Sub

    ''' <summary>Waits until a condition read on the UI thread holds.</summary>
    Friend Function WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            If Ui(condition) Then Return True
            Thread.Sleep(50)
        Loop While Now < until
        Return False
    End Function
End Module
