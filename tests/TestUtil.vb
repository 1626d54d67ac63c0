Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test starts on a fresh account.mdb made from account.sql, and answers the MsgBox
' dialogs its job shows.
Public MustInherit Class DbTest
    Implements IDisposable
    Protected Shared ReadOnly DbPath As String = IO.Path.Combine(Application.StartupPath, "account.mdb")
    Public Shared Messages As New List(Of String)
    Private Shared Answers As New Queue(Of DialogResult)
    Private Shared WithEvents Presser As Timer

    Shared Sub New()
        ' A failure inside a dialog's message loop reaches the test instead of an error window.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
    End Sub

    Protected Sub New()
        ' The tables are dropped, not the file, since forms of earlier tests may hold it open.
        Dim sql As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "account.sql"))
        For Each r As DataRow In Query("select name from sqlite_master where type='table' and name not like 'sqlite%'").Rows
            sql = "DROP TABLE " & r(0) & ";" & sql
        Next
        Using conn As New SqliteConnection("Data Source=" & DbPath)
            conn.Open()
            Using cmd As New SqliteCommand(sql, conn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Messages.Clear()
        Answers.Clear()
        Start.CuserName = "admin"
        Start.CuserRight = 1
        SyvoVik.MainForm.ISchange = False
    End Sub

    ' Queues the buttons that the next message boxes are answered with, in order; a box with no
    ' answer queued gets OK.
    Protected Shared Sub Answer(ParamArray results As DialogResult())
        For Each r As DialogResult In results
            Answers.Enqueue(r)
        Next
    End Sub

    ' Runs the SQL on the test database (parameters by position) and gives the rows.
    Protected Shared Function Query(ByVal sql As String, ParamArray values As Object()) As DataTable
        Using conn As New SqliteConnection("Data Source=" & DbPath)
            conn.Open()
            Using cmd As New SqliteCommand(sql, conn)
                For Each v As Object In values
                    Dim p As SqliteParameter = cmd.CreateParameter()
                    p.Value = v
                    cmd.Parameters.Add(p)
                Next
                Dim dt As New DataTable
                dt.Load(cmd.ExecuteReader())
                Return dt
            End Using
        End Using
    End Function

    Protected Shared Function Scalar(ByVal sql As String, ParamArray values As Object()) As Object
        Dim dt As DataTable = Query(sql, values)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)(0)
    End Function

    Protected Shared Sub Exec(ByVal sql As String, ParamArray values As Object())
        Query(sql, values)
    End Sub

    ' Raises an event of a control or component as the user's mouse or keys, or a timer, would:
    ' its protected On method (OnDoubleClick, OnKeyDown, OnTick) runs the handlers.
    Protected Shared Sub Raise(ByVal target As Object, ByVal name As String, ByVal e As EventArgs)
        target.GetType.GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ' Cash on hand.
    Protected Shared Function Cash() As Decimal
        Return CDec(Scalar("select moneys from cashcharge"))
    End Function

    ' A class of the Jet stand-in compiled into the program (the framework has its own of that name).
    Protected Shared Function NewOleDb(ByVal name As String, ParamArray args As Object()) As Object
        Return Activator.CreateInstance(GetType(DB_Access).Assembly.GetType("System.Data.OleDb." & name), args)
    End Function

    ' Shows the form as the program does, so its Load runs, and keeps the dialog presser going.
    Protected Shared Function Open(Of T As Form)(ByVal frm As T) As T
        StartPresser()
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ' Runs act on the dialog of type T as soon as the program shows it (ShowDialog), then closes
    ' it if act left it open.
    Protected Shared Sub OnDialog(Of T As Form)(ByVal act As Action(Of T))
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible)
                                If f Is Nothing Then Return
                                tm.Dispose()
                                act(f)
                                If f.Visible Then f.Close()
                            End Sub
        StartPresser()
        tm.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
    End Sub

    Protected Shared Sub StartPresser()
        If Presser Is Nothing Then
            Presser = New Timer
            Presser.Interval = 50
        End If
        Presser.Start()
    End Sub

    Private Shared Sub Presser_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Presser.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim fld = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(CStr(fld.GetValue(f)))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                Exit For
            End If
        Next
    End Sub
End Class
