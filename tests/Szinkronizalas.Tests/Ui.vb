Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's forms on one UI thread, as the started program does: its default form
''' instances (Form1, Form5, ...) belong to the thread that first names them.
''' </summary>
Public Module Ui
    Private marshal As Control

    ''' <summary>Exceptions that reached the UI thread's message loop, as the program would report them.</summary>
    Public ReadOnly Errors As New List(Of Exception)

    Private Sub Begin()
        If marshal IsNot Nothing Then Return
        Dim ready As New ManualResetEventSlim(False)
        Dim t As New Thread(Sub()
                                ' As the application framework starts: Windows user, Hungarian dates.
                                Global.Szinkronizalas.My.MyProject.User.InitializeWithWindowsUser()
                                Global.Szinkronizalas.My.MyApplication.MagyarDatumok()
                                AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
                                marshal = New Control()
                                Dim h = marshal.Handle
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.Wait()
    End Sub

    ''' <summary>Runs f on the UI thread and waits for its result.</summary>
    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Begin()
        Return CType(marshal.Invoke(f), T)
    End Function

    Public Sub Run(ByVal a As Action)
        Begin()
        marshal.Invoke(a)
    End Sub

    ''' <summary>Starts a on the UI thread without waiting: for what opens a modal dialog.</summary>
    Public Sub Later(ByVal a As Action)
        Begin()
        marshal.BeginInvoke(a)
    End Sub

    ''' <summary>Waits until cond (checked on the UI thread) holds; False after the time is up.</summary>
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 30) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do
            If Run(cond) Then Return True
            Thread.Sleep(100)
        Loop While DateTime.Now < until
        Return False
    End Function

    ''' <summary>The main window, started as the application framework starts it.</summary>
    Public ReadOnly Property Main As Global.Szinkronizalas.Form1
        Get
            Return Run(Function() Global.Szinkronizalas.My.MyProject.Forms.Form1)
        End Get
    End Property

    ''' <summary>The program's folder, where it keeps its settings.</summary>
    Public ReadOnly Property Folder As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory
        End Get
    End Property

    ''' <summary>
    ''' Starts the program afresh, as the application framework does, with the given files of its
    ''' folder (name, content; Nothing removes the file): the running Form1, if any, is dropped
    ''' without closing, and a new default instance is shown. Doesn't wait for the start to end,
    ''' since the start may open a dialog.
    ''' </summary>
    Public Sub Restart(ParamArray ByVal files() As String)
        ' Open dialogs end first: a form disposed under one stays among the open forms for good
        ' under Mono, where the program's Form5 and MsgBox would find it first.
        Dim zarva = WaitFor(Function()
                                For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                    f.DialogResult = DialogResult.Cancel
                                Next
                                Return NoDialog()
                            End Function)
        If Not zarva Then Throw New TimeoutException("A dialog stays open.")
        ' A new process has none of the old one's windows: every default form instance goes.
        Run(Sub()
                Dim forms = Global.Szinkronizalas.My.MyProject.Forms
                For Each mezo In forms.GetType().GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
                    Dim f = TryCast(mezo.GetValue(forms), Form)
                    If f IsNot Nothing Then
                        f.Hide()
                        f.Dispose()
                        mezo.SetValue(forms, Nothing)
                    End If
                Next
                ' A window event still queued for a disposed form (its activation) puts it back
                ' among the open forms under Mono, ahead of the new Form1: such forms go again.
                For i = 1 To 5
                    Application.DoEvents()
                    Thread.Sleep(20)
                Next
                For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.IsDisposed).ToList()
                    f.Dispose()
                Next
            End Sub)
        For i As Integer = 0 To files.Length - 2 Step 2
            Dim path = IO.Path.Combine(Folder, files(i))
            If files(i + 1) Is Nothing Then IO.File.Delete(path) Else IO.File.WriteAllText(path, files(i + 1))
        Next
        Errors.Clear()
        Later(Sub() Global.Szinkronizalas.My.MyProject.Forms.Form1.Show())
    End Sub

    ''' <summary>
    ''' True, on the UI thread, when no dialog is open and every ShowDialog has ended: Mono's modal
    ''' loop makes its dialog the thread's main form and puts the old one back only at its very end,
    ''' after hiding the dialog. A dialog disposed before that was seen to stay the main form for
    ''' good: timers stopped and every menu opened after it failed.
    ''' </summary>
    Public Function NoDialog() As Boolean
        Dim szal = GetType(Application).GetNestedType("MWFThread", BindingFlags.NonPublic)
        Dim most = szal.GetProperty("Current", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim kornyezet = CType(szal.GetProperty("Context", BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(most), ApplicationContext)
        Return Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal) AndAlso (kornyezet Is Nothing OrElse kornyezet.MainForm Is Nothing)
    End Function

    ''' <summary>The text of an open message box, or Nothing.</summary>
    Public Function MessageText(ByVal f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If field Is Nothing Then Return Nothing
        Return CStr(field.GetValue(f))
    End Function

    ''' <summary>Waits for a message box whose text holds part and returns it unanswered, or Nothing.</summary>
    Public Function MessageBoxOf(ByVal part As String, Optional ByVal seconds As Integer = 30) As Form
        Dim box As Form = Nothing
        WaitFor(Function()
                    box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) MessageText(f) IsNot Nothing AndAlso MessageText(f).Contains(part))
                    Return box IsNot Nothing
                End Function, seconds)
        Return box
    End Function

    ''' <summary>Waits for a message box whose text holds part, answers it and returns its text.</summary>
    Public Function Answer(ByVal part As String, ByVal result As DialogResult, Optional ByVal seconds As Integer = 30) As String
        Dim box = MessageBoxOf(part, seconds)
        If box Is Nothing Then Return Nothing
        Return Run(Function()
                       box.DialogResult = result
                       Return MessageText(box)
                   End Function)
    End Function
End Module
