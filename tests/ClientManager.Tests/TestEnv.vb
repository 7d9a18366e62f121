Imports System.IO
Imports System.Threading
Imports System.Reflection
Imports System.Data.SQLite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' テストの土台：すべての画面を一つの UI スレッドで動かし、テストごとに新しい ini とデータファイルを作る。
''' MessageBox とモーダル画面にはタイマーが答える（ShowDialog の中でもタイマーは動く）。
''' </summary>
Public Module TestEnv
    ''' <summary>
    ''' Created on the first call to UI and kept for the whole run, so every test body, every form
    ''' default instance and every WinForms timer lives on this one STA thread.
    ''' </summary>
    Private uiThread As Thread
    ''' <summary>
    ''' Queue of test bodies that the UI thread takes one at a time; it is never marked complete, so
    ''' the consuming loop runs until the process ends.
    ''' </summary>
    Private ReadOnly work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    ''' <summary>
    ''' Answers queued in order, keyed by a form's Name or by "MessageBox"; only the head entry is
    ''' ever matched, so answers must be queued in the order the forms will appear.
    ''' </summary>
    Private ReadOnly pending As New List(Of KeyValuePair(Of String, Action(Of Form)))
    ''' <summary>
    ''' WithEvents makes the Handles clause attach ticker_Tick as soon as Fresh assigns the timer.
    ''' </summary>
    Private WithEvents ticker As System.Windows.Forms.Timer

    ''' <summary>表示された MessageBox の本文（テストごとに空になる）</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>このテストのデータフォルダ</summary>
    Public Folder As String = ""
    ''' <summary>
    ''' First exception thrown by a queued answer; UI reports it in place of the body's own result,
    ''' because a failing answer usually causes the body's later failure.
    ''' </summary>
    Private actionError As Exception

    ''' <summary>テストの本体を UI スレッドで、新しいデータで動かす</summary>
    Public Sub UI(ByVal body As Action)
        ' The thread is started only once; later calls just queue their body onto it, which is
        ' safe only because parallel test runs are disabled for the assembly.
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      ' The Japanese culture fixes date, weekday and number
                                      ' formatting for the values that the tests compare as text,
                                      ' such as "(日曜日)" and "27,500".
                                      Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ja-JP")
                                      Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("ja-JP")
                                      For Each a As Action In work.GetConsumingEnumerable()
                                          a()
                                      Next
                                  End Sub)
            ' As a background thread it does not keep the test process alive, even though its loop
            ' never ends.
            uiThread.IsBackground = True
            ' STA is needed for WinForms drag-and-drop data objects and modal dialogs on this
            ' thread.
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        ' err is written on the UI thread and read here only after done is set, so the event
        ' orders the two accesses.
        Dim err As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        work.Add(Sub()
                     Try
                         ' Fresh runs first, so each body starts with a restored ini, its own
                         ' database path, empty Messages and no queued answers.
                         Fresh()
                         body()
                         ' A body can pass even after an answer failed, because the failed form is
                         ' cancelled and closed, so the stored error is checked on success too.
                         If actionError IsNot Nothing Then err = actionError
                     Catch ex As Exception
                         err = If(actionError, ex)
                     Finally
                         Try
                             ' CloseAll is wrapped so that an error while disposing neither hides
                             ' err nor keeps done from being set.
                             CloseAll()
                         Catch
                         End Try
                         done.Set()
                     End Try
                 End Sub)
        ' On timeout the body may still be running on the UI thread, and the next test's body
        ' waits in the queue behind it.
        If Not done.WaitOne(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI test did not finish")
        ' Rethrowing through ExceptionDispatchInfo keeps the original stack trace on the test
        ' thread.
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>
    ''' 次に開く画面（Name）か "MessageBox" に答える処理を順に積む。
    ''' 積まれていない MessageBox は本文を記録して OK で閉じる。
    ''' </summary>
    Public Sub WhenShown(ByVal formName As String, ByVal act As Action(Of Form))
        pending.Add(New KeyValuePair(Of String, Action(Of Form))(formName, act))
    End Sub

    ''' <summary>次の MessageBox に result で答える</summary>
    Public Sub AnswerMessage(ByVal result As DialogResult)
        ' Setting DialogResult on a modal form closes it, and ShowDialog returns that value to the
        ' code under test.
        WhenShown("MessageBox", Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>積んだ応答がすべて使われるまで、イベントを処理しながら待つ</summary>
    Public Sub WaitPending(Optional ByVal seconds As Integer = 20)
        ' The body runs on the UI thread itself, so this wait has to pump messages; otherwise the
        ' ticker could never fire and no answer would run.
        Dim limit As Date = Now.AddSeconds(seconds)
        While pending.Count > 0 AndAlso Now < limit
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        ' Reports the key of the first unmet answer; an empty key is used by the tests for print
        ' preview dialogs, whose Name is empty.
        If pending.Count > 0 Then Throw New TimeoutException("not shown: " & pending(0).Key)
    End Sub

    ''' <summary>プログラムの始まりと同じ既定のメニューを開き、admin でログインする</summary>
    Public Function LoggedInMenu() As frmMAINMENU
        ' Queued before Show, because the login form may appear while the menu is still being
        ' shown; the answer types admin/admin and presses OK.
        WhenShown("frmLogin", Sub(f)
                                  Dim l As frmLogin = DirectCast(f, frmLogin)
                                  l.UsernameTextBox.Text = "admin"
                                  l.PasswordTextBox.Text = "admin"
                                  l.OK.PerformClick()
                              End Sub)
        ' Uses the default instance, so the menu the tests and the program refer to through
        ' My.Forms is this same form.
        Forms().frmMAINMENU.Show()
        WaitPending()
        Return Forms().frmMAINMENU
    End Function

    Private Function IsMessageBox(ByVal f As Form) As Boolean
        ' Message boxes are recognised only by this runtime type name; any other form is matched
        ' by its Name instead.
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    Private Function MessageText(ByVal f As Form) As String
        ' The body text is read from a private field by reflection; where that field does not
        ' exist, the caption Text is recorded instead.
        Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If fi Is Nothing Then Return f.Text
        Return Convert.ToString(fi.GetValue(f))
    End Function

    ''' <summary>
    ''' Each tick handles at most one form: either the head answer runs, or one unqueued message box
    ''' is recorded and closed with OK.
    ''' </summary>
    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        ' A snapshot is taken because answering closes forms and opens new ones, which changes
        ' OpenForms.
        Dim forms As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        For Each f As Form In forms
            ' Forms that are created but not yet visible are skipped, so an answer never runs
            ' before its form appears.
            If f.IsDisposed OrElse Not f.Visible Then Continue For
            ' Only the head entry can match. With pending = [frmSERCHE] and a message box on
            ' screen, nothing matches here, and the box is closed with OK by the loop below.
            If pending.Count > 0 AndAlso (pending(0).Key = f.Name OrElse (pending(0).Key = "MessageBox" AndAlso IsMessageBox(f))) Then
                Dim act As Action(Of Form) = pending(0).Value
                ' The entry is removed before the answer runs, so a later tick cannot match it
                ' again and WaitPending sees the count fall.
                pending.RemoveAt(0)
                ' Text is recorded for answered boxes as well, so tests can check the text
                ' whatever answer was given.
                If IsMessageBox(f) Then Messages.Add(MessageText(f))
                ' 別のタイマーで実行する：このタイマーはその中で開くダイアログにも答えられる。
                ' （BeginInvoke は実行コンテキストを戻すので、ログインした利用者が消える）
                Dim once As New System.Windows.Forms.Timer With {.Interval = 1}
                AddHandler once.Tick, Sub()
                                          ' Disposed at its first tick, so the answer runs exactly
                                          ' once.
                                          once.Dispose()
                                          Try
                                              act(f)
                                          Catch ex As Exception
                                              ' Only the first error is kept; the form is
                                              ' cancelled and closed so that the ShowDialog
                                              ' waiting on it returns and the test does not hang.
                                              If actionError Is Nothing Then actionError = ex
                                              f.DialogResult = DialogResult.Cancel
                                              f.Close()
                                          End Try
                                      End Sub
                once.Start()
                Exit Sub
            End If
        Next
        For Each f As Form In forms
            ' Fallback for message boxes with no queued answer: record the text and answer OK.
            If Not f.IsDisposed AndAlso f.Visible AndAlso IsMessageBox(f) Then
                Messages.Add(MessageText(f))
                f.DialogResult = DialogResult.OK
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>新しい ini とデータファイル（出荷時のスキーマから）、設定値の読み込み</summary>
    Private Sub Fresh()
        ' Per-test state is cleared, so Messages and answers never carry over from an earlier
        ' test.
        Messages.Clear()
        pending.Clear()
        actionError = Nothing
        ' The ticker is created once, on the UI thread, because a WinForms timer fires on the
        ' message loop of the thread that created it.
        If ticker Is Nothing Then
            ticker = New System.Windows.Forms.Timer With {.Interval = 50}
            ticker.Start()
        End If
        Dim baseDir As String = AppDomain.CurrentDomain.BaseDirectory
        Dim ini As String = Path.Combine(baseDir, "ClientManager.ini")
        Dim orig As String = Path.Combine(baseDir, "ClientManager.ini.orig")
        ' The first run keeps the shipped ini as .orig; every test then copies it back, so ini
        ' values written by one test never reach the next.
        If Not File.Exists(orig) Then File.Copy(ini, orig)
        File.Copy(orig, ini, True)
        ' The "N" GUID format gives a hyphen-free name, so each test gets its own new folder for
        ' the database and pictures.
        Folder = Path.Combine(Path.GetTempPath(), "cmtest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        ' The data and picture paths are redirected into this test's folder before the shared
        ' module state is reset and basZEBRA.Main is called.
        ZDLL.setIniVal("FOLDER", "DATA", Path.Combine(Folder, "test.db"))
        ZDLL.setIniVal("FOLDER", "PICT", Path.Combine(Folder, "pict"))
        ' Module-level flags and values that an earlier test may have left set are put back to
        ' defaults.
        basZEBRA.USER_ADD = False : basZEBRA.C_USER = False : basZEBRA.KEN = False : basZEBRA.ST = False
        basZEBRA.master_G = False : basZEBRA.CALL_FRM = "" : basZEBRA.UNUM = "" : basZEBRA.dtIO = Nothing
        basZEBRA.U = New basZEBRA.UKETUKE
        basZEBRA.Main()
        ' PET is loaded from the restored ini with admin as 担当, so a test that changes PET fields
        ' such as 消費税 or 日数調整 affects only itself.
        With basZEBRA.PET
            .担当 = "admin"
            .葉書 = ZDLL.getIniVal("PRT", "HAGAKI")
            .屋号 = ZDLL.getIniVal("COMP", "COMPNAME")
            .郵便番号 = ZDLL.getIniVal("COMP", "ZIP")
            .住所 = ZDLL.getIniVal("COMP", "ADD")
            .電話 = ZDLL.getIniVal("COMP", "TEL")
            .ファックス = ZDLL.getIniVal("COMP", "FAX")
            .銀行 = ZDLL.getIniVal("COMP", "BANK")
            .口座 = ZDLL.getIniVal("COMP", "NUM")
            .連番識別 = ZDLL.getIniVal("RENBAN", "NUM")
            .消費税 = ZDLL.getIniVal("RENBAN", "TAX")
            .税計算 = ZDLL.getIniVal("RENBAN", "K")
            .日数調整 = ZDLL.getIniVal("RENBAN", "HOYO")
        End With
    End Sub

    ''' <summary>開いている画面をすべて閉じ、既定のインスタンス（My.Forms）を捨てる</summary>
    Private Sub CloseAll()
        ' A copy is iterated because disposing a form removes it from OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            f.Dispose()
        Next
        ' Disposed default instances are cleared so the next test's Forms().frmMAIN etc. are new
        ' objects.
        Dim forms As Object = Global.ClientManager.My.MyProject.Forms
        For Each p As PropertyInfo In forms.GetType().GetProperties()
            If p.CanWrite AndAlso GetType(Form).IsAssignableFrom(p.PropertyType) Then
                ' The m_ backing field is checked instead of the property, because reading a
                ' My.Forms property creates an instance when none exists.
                Dim fi As FieldInfo = forms.GetType().GetField("m_" & p.Name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                If fi IsNot Nothing AndAlso fi.GetValue(forms) IsNot Nothing Then p.SetValue(forms, Nothing, Nothing)
            End If
        Next
        ' Lets the messages queued by the disposals be processed before the next body starts.
        Application.DoEvents()
    End Sub

    ''' <summary>SQL を実行する（値は引数で渡す）。一行目一列目を返す</summary>
    Public Function SQL(ByVal text As String, ParamArray params() As SQLiteParameter) As Object
        Dim rd As SQLiteDataReader = Nothing
        Dim msg As String = ""
        Dim code As Long = 0
        ' Runs against CURRENTDB, which is the database under this test's folder once Fresh has
        ' run; a failed query becomes an exception carrying the library's message.
        If Not ZDLL.getDataReaderSQLite(basZEBRA.CURRENTDB, text, rd, msg, code, params) Then Throw New Exception(msg)
        Dim v As Object = Nothing
        ' Only the first column of the first row is returned, or Nothing when there are no rows;
        ' SQLite integers arrive as Long, which is why tests compare with 2L or 1L.
        If rd.Read() AndAlso rd.FieldCount > 0 Then v = rd(0)
        rd.Close()
        Return v
    End Function

    ''' <summary>プログラムの既定のフォーム（frmMAINMENU.Show() などが使うもの）</summary>
    Friend Function Forms() As Global.ClientManager.My.MyProject.MyForms
        Return Global.ClientManager.My.MyProject.Forms
    End Function

    ''' <summary>
    ''' Short helper for building the parameters passed to SQL.
    ''' </summary>
    Public Function P(ByVal name As String, ByVal value As Object) As SQLiteParameter
        Return New SQLiteParameter(name, value)
    End Function
End Module
