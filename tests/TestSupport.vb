Imports System.Data.Odbc
Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's forms on one STA thread against a fresh database and working directory, and
''' answers the modal dialogs the code opens: message boxes are closed with Yes and their text
''' kept in Messages; other dialogs go to the handler a test gives with OnDialog.
''' </summary>
Public Class Ui
    Public Shared ReadOnly ConnectionString As String =
        If(Environment.GetEnvironmentVariable("EFORM_CONN"),
           "Driver={PostgreSQL Unicode};Server=localhost;Port=5432;Database=eform_test;Uid=eform;Pwd=eform")
    Public Shared ReadOnly Messages As New List(Of String)
    Public Shared WorkDir As String
    Private Shared ReadOnly handlers As New Dictionary(Of Type, Action(Of Form))
    Private Shared ReadOnly answered As New HashSet(Of Form)
    Private Shared failure As Exception

    ''' <summary>Gives the database the shipped schema and the working directory an eform.ini
    ''' naming it and the empty save folder, then runs body on a UI thread.</summary>
    Public Shared Sub Run(body As Action)
        Exec("DROP TABLE IF EXISTS eform_info_d, ef_cnt_tbl")
        Exec(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")))
        WorkDir = Path.Combine(Path.GetTempPath(), "eform-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(WorkDir, "save"))
        WriteIni(ConnectionString, "")
        Directory.SetCurrentDirectory(WorkDir)
        Messages.Clear()
        handlers.Clear()
        answered.Clear()
        failure = Nothing

        Dim thread As New Thread(
            Sub()
                Dim timer As New System.Windows.Forms.Timer() With {.Interval = 50}
                AddHandler timer.Tick, AddressOf Answer
                timer.Start()
                Try
                    body()
                Catch ex As Exception
                    failure = If(failure, ex)
                Finally
                    timer.Stop()
                    For Each f In Application.OpenForms.Cast(Of Form).ToList()
                        f.Close()
                    Next
                End Try
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        If Not thread.Join(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("the forms did not finish")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Public Shared Sub WriteIni(conn As String, acfile As String)
        File.WriteAllText(Path.Combine(WorkDir, "eform.ini"), "[ODBC]" & vbLf & "conn=" & conn & vbLf & "acfile=" & acfile & vbLf)
    End Sub

    ''' <summary>The next dialog of type T that opens is handed to handler, as a user would meet it.</summary>
    Public Shared Sub OnDialog(Of T As Form)(handler As Action(Of T))
        handlers(GetType(T)) = Sub(f) handler(CType(f, T))
    End Sub

    Private Shared Sub Answer(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse answered.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                answered.Add(f)
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = DialogResult.Yes
            ElseIf handlers.ContainsKey(f.GetType()) Then
                answered.Add(f)
                Dim handler = handlers(f.GetType())
                handlers.Remove(f.GetType())
                ' Run from the message queue, not inside the tick, so a message box the handler
                ' opens is answered by the next tick.
                f.BeginInvoke(New Action(
                    Sub()
                        Try
                            handler(f)
                        Catch ex As Exception
                            failure = If(failure, ex)
                            f.Close()
                        End Try
                    End Sub))
            End If
        Next
    End Sub

    Public Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    Public Shared Sub Click(parent As Control, button As String)
        Find(Of Button)(parent, button).PerformClick()
    End Sub

    ''' <summary>Raises an event the way the framework does, through the control's On method.</summary>
    Public Shared Sub Raise(target As Control, eventName As String, Optional args As EventArgs = Nothing)
        Dim method = target.GetType().GetMethod("On" & eventName, BindingFlags.NonPublic Or BindingFlags.Instance)
        method.Invoke(target, {If(args, EventArgs.Empty)})
    End Sub

    Public Shared Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    Public Shared Sub Exec(sql As String, ParamArray values() As Object)
        Using cn As New OdbcConnection(ConnectionString), cmd As New OdbcCommand(sql, cn)
            cn.Open()
            For Each v In values
                cmd.Parameters.AddWithValue("p", v)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Function Query(sql As String, ParamArray values() As Object) As DataTable
        Dim table As New DataTable()
        Using cn As New OdbcConnection(ConnectionString), da As New OdbcDataAdapter(sql, cn)
            For Each v In values
                da.SelectCommand.Parameters.AddWithValue("p", v)
            Next
            da.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>Adds a record as 登録 leaves it, with its file in the save folder.</summary>
    Public Shared Sub AddRecord(rno As Integer, ymd As String, torinm As String, sihanm As String, kin As Double,
                                Optional sysdno As String = "", Optional sysskbn As String = "新規")
        Dim fnm = rno & "_doc" & rno & ".pdf"
        File.WriteAllText(Path.Combine(WorkDir, "save", fnm), "%PDF-1.4 " & fnm)
        Exec("INSERT INTO eform_info_d (rno, ymd, torinm, sihanm, kin, fnm, sysnm, sysdno, sysskbn, biko, entymd, entterm, upymd, upterm) " &
             "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
             rno, ymd, torinm, sihanm, kin, fnm, "販売", sysdno, sysskbn, "備考" & rno, ymd, "PC_VB", ymd, "PC_VB")
    End Sub
End Class
