' Test harness: starts SK1230 from its own Sub main on an STA thread, runs a test's steps on the
' main screen once it is shown, answers the dialogs that the test names in turn, and records the
' text of every message box (closing those that no answer names).
Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Harness
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    ' Dialogs answered while they show (one instance may show again).
    Private ReadOnly Handled As New HashSet(Of Form)
    Private ReadOnly ShiftJis As Text.Encoding = Text.Encoding.GetEncoding("Shift_JIS")
    Private mbytIni() As Byte
    Private mbytIniLast() As Byte
    Private mexFailure As Exception

    Sub New()
        AddHandler Application.ThreadException, Sub(sender, e) mexFailure = If(mexFailure, e.Exception)
    End Sub

    Public ReadOnly Property IniPath As String
        Get
            Return Path.Combine(Application.StartupPath, "INI", "初期設定.xml")
        End Get
    End Property

    ''' <summary>
    ''' Runs the program with the settings file as shipped (or as iniEdit changes its text; Nothing
    ''' removes the file), and the steps on its main screen, which is closed after them.
    ''' </summary>
    Public Sub RunProgram(ByVal steps As Action(Of mFrmSK1230), Optional ByVal iniEdit As Func(Of String, String) = Nothing)
        mexFailure = Nothing
        Dim worker As New Thread(Sub() RunMain(steps, iniEdit))
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        If Not worker.Join(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("SK1230 did not end")
        If mexFailure IsNot Nothing Then Throw New Exception("SK1230: " & mexFailure.Message, mexFailure)
    End Sub

    Private Sub RunMain(ByVal steps As Action(Of mFrmSK1230), ByVal iniEdit As Func(Of String, String))
        Try
            If mbytIni Is Nothing Then mbytIni = File.ReadAllBytes(IniPath)
            Dim strIni As String = ShiftJis.GetString(mbytIni)
            If iniEdit IsNot Nothing Then strIni = iniEdit(strIni)
            If strIni Is Nothing Then File.Delete(IniPath) Else File.WriteAllBytes(IniPath, ShiftJis.GetBytes(strIni))
            Messages.Clear()
            Answers.Clear()
            Handled.Clear()
            ' main leaves these Nothing when it ends; the module creates them only once.
            gobjCommDB = New clsCommDB.mclsCommDB
            gobjMAKER = New clsMAKER.mclsMAKER
            gobjBUMON = New clsBUMON.mclsBUMON
            gobjKIKAK = New clsKIKAK.mclsKIKAK
            gobjTanto = New clsTANTO.mclsTANTO
            gobjSNAME = New clsSNAME.mclsSNAME
            gobjHINBAN = New clsHINBAN.mclsHINBAN
            gobjLBCNT = New clsLBCNT.mclsLBCNT
            gfrmMs_Get = New frmMASTER_GET.mfrmMASTER_GET
            gobjPassWord = New cls共通.mFrmPassWord
            NnsTextBox.NnsTextBox.NnsErrValueSh = False

            Dim stepper As New System.Windows.Forms.Timer With {.Interval = 200}
            Dim watcher As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler watcher.Tick, AddressOf AnswerDialog
            AddHandler stepper.Tick,
                Sub()
                    Dim frm As mFrmSK1230 = Application.OpenForms.OfType(Of mFrmSK1230)().FirstOrDefault()
                    If frm Is Nothing OrElse Not frm.Visible Then Exit Sub
                    stepper.Stop()
                    Try
                        Application.DoEvents()
                        steps(frm)
                    Catch ex As Exception
                        mexFailure = ex
                    End Try
                    frm.Close()
                End Sub
            stepper.Start()
            watcher.Start()
            ModSK1230_Main.main()
            stepper.Dispose()
            watcher.Dispose()
        Catch ex As Exception
            mexFailure = If(mexFailure, ex)
        Finally
            RestoreIni()
        End Try
    End Sub

    ''' <summary>The settings file as the last run left it.</summary>
    Public Function ReadIni() As String
        Return ShiftJis.GetString(mbytIniLast)
    End Function

    Private Sub RestoreIni()
        mbytIniLast = If(File.Exists(IniPath), File.ReadAllBytes(IniPath), New Byte() {})
        File.WriteAllBytes(IniPath, mbytIni)
    End Sub

    ''' <summary>
    ''' The next dialog of type T that comes on top gets this answer; answers are given in the
    ''' order they were queued.
    ''' </summary>
    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T))
        Answers.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(Function(f) TypeOf f Is T, Sub(f) act(DirectCast(f, T))))
    End Sub

    ''' <summary>The next message box is answered with the button that shows this text.</summary>
    Public Sub AnswerMessage(ByVal strButton As String)
        Answers.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f) MessageText(f) IsNot Nothing,
            Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = strButton).PerformClick()))
    End Sub

    Private Function MessageText(ByVal frm As Form) As String
        Dim fld As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If fld Is Nothing Then Return Nothing
        Return CStr(fld.GetValue(frm))
    End Function

    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible)
        If top Is Nothing OrElse TypeOf top Is mFrmSK1230 OrElse Handled.Contains(top) Then Exit Sub
        Dim strMsg As String = MessageText(top)
        If Answers.Count > 0 AndAlso Answers.Peek().Key(top) Then
            Handled.Add(top)
            AddHandler top.FormClosed, Sub() Handled.Remove(top)
            If strMsg IsNot Nothing Then Messages.Add(strMsg)
            Answers.Dequeue().Value.Invoke(top)
        ElseIf strMsg IsNot Nothing Then
            Handled.Add(top)
            Messages.Add(strMsg)
            top.Close()
        End If
    End Sub

    '画面の部品
    Public Function Find(Of T As Control)(ByVal frm As Control, ByVal strName As String) As T
        Return DirectCast(frm.Controls.Find(strName, True)(0), T)
    End Function

    Public Function Box(ByVal frm As Control, ByVal strName As String) As NnsTextBox.NnsTextBox
        Return Find(Of NnsTextBox.NnsTextBox)(frm, strName)
    End Function

    ''' <summary>Puts the focus on the box (leaving the one before) and types the text.</summary>
    Public Sub TypeInto(ByVal frm As Form, ByVal strName As String, ByVal strText As String)
        MoveTo(frm, strName)
        Box(frm, strName).Text = strText
    End Sub

    Public Sub MoveTo(ByVal frm As Form, ByVal strName As String)
        frm.Controls.Find(strName, True)(0).Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>Brand and item number typed and left, as an operator loads an item.</summary>
    Public Sub LoadItem(ByVal frm As Form, ByVal strMaker As String, ByVal strHinban As String)
        TypeInto(frm, "txtMAKER", strMaker)
        TypeInto(frm, "txtHINBAN", strHinban)
        MoveTo(frm, "txtNM")
    End Sub

    ''' <summary>A key pressed on the form (KeyPreview), or on the given control.</summary>
    Public Sub Press(ByVal ctl As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {New KeyEventArgs(k)})
        Application.DoEvents()
    End Sub

    Public Sub PressShifted(ByVal frm As Form, ByVal k As Keys)
        Press(frm, Keys.ShiftKey Or Keys.Shift)
        Press(frm, k Or Keys.Shift)
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(Keys.ShiftKey)})
    End Sub

    ''' <summary>The row whose first cell shows the code is chosen in a list dialog.</summary>
    Public Sub ChooseRow(ByVal dlg As Form, ByVal strCode As String)
        Dim dgv As DataGridView = Find(Of DataGridView)(dlg, "dgvList")
        dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = strCode).Cells(0)
        Find(Of Button)(dlg, "btnOK").PerformClick()
    End Sub

    Public Sub Choose(ByVal strCode As String)
        Answer(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(d) ChooseRow(d, strCode))
    End Sub

    Public Sub AnswerPassWord(ByVal strPassWord As String)
        Answer(Of cls共通.mFrmPassWord)(
            Sub(d)
                Find(Of TextBox)(d, "txtPassWord").Text = strPassWord
                Find(Of Button)(d, "btnOK").PerformClick()
            End Sub)
    End Sub

    'データベース(スタンドイン)
    Private Function Connection() As Npgsql.NpgsqlConnection
        Dim strIni As String = ShiftJis.GetString(If(mbytIni, File.ReadAllBytes(IniPath)))
        Dim cnn As New Npgsql.NpgsqlConnection(Text.RegularExpressions.Regex.Match(strIni, "<Xmlオラクル>(.*)</Xmlオラクル>").Groups(1).Value)
        cnn.Open()
        Return cnn
    End Function

    Public Function Query(ByVal strSQL As String, ByVal ParamArray objValue() As Object) As DataTable
        Using cnn As Npgsql.NpgsqlConnection = Connection()
            Return fncSelect(cnn, strSQL, objValue)
        End Using
    End Function

    Public Sub Execute(ByVal strSQL As String, ByVal ParamArray objValue() As Object)
        Using cnn As Npgsql.NpgsqlConnection = Connection()
            fncExecute(cnn, strSQL, objValue)
        End Using
    End Sub

End Module
