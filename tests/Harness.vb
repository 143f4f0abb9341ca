Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs the program on a data file of its own, made from the program's data.sql, and
''' drives its forms as a user would.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly Data As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())

    ''' <summary>Makes the data file from the schema, then runs the given SQL on it.</summary>
    Protected Sub NewData(ParamArray sql() As String)
        Using connection As New SqliteConnection("Data Source=" & Data)
            connection.Open()
            For Each statement In {IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data.sql"))}.Concat(sql)
                Using command As New SqliteCommand(statement, connection)
                    command.ExecuteNonQuery()
                End Using
            Next
        End Using
        Set1.SYSTEM_MDBPATH = Data
        Boxes = New Timer With {.Interval = 20}
        AddHandler Boxes.Tick, AddressOf AnswerBoxes
        Boxes.Start()
    End Sub

    ''' <summary>Adds people to kanri, as New_F writes them: 40 flags of each kind, all 0.</summary>
    Protected Sub AddPeople(ParamArray names() As String)
        Dim flags As New String("0"c, 40)
        For Each name In names
            Query("INSERT INTO kanri(管理ID,名前,郵便番号,住所,電話番号,生年月日,年賀,暑中,残暑,寒中,喪中,メモ,削除フラグ) " &
                  "SELECT COUNT(*) + 1,'" & name & "','7100033','岡山県" & name & "町','0862223333','19800512','" &
                  flags & "','" & flags & "','" & flags & "','" & flags & "','" & flags & "','',0 FROM kanri")
        Next
    End Sub

    ''' <summary>The first column of each row that the SQL gives, as text.</summary>
    Protected Function Query(ByVal sql As String) As List(Of String)
        Dim rows As New List(Of String)
        Using connection As New SqliteConnection("Data Source=" & Data & ";Journal Mode=Wal")
            connection.Open()
            Using command As New SqliteCommand(sql, connection), reader = command.ExecuteReader()
                While reader.Read()
                    rows.Add(Convert.ToString(reader(0)))
                End While
            End Using
        End Using
        Return rows
    End Function

    ''' <summary>The program past its splash: MainForm shown, its Load making the forms.</summary>
    Protected Function Start() As MainForm
        Set1.set_flag = 0
        Set1.ret_box = 0
        Set1.ID_Set = 0
        住所録.My.MyProject.Forms.MainForm.Show()
        Application.DoEvents()
        Return 住所録.My.MyProject.Forms.MainForm
    End Function

    ''' <summary>The shown child of the main window of the given type.</summary>
    Protected Function Child(Of T As Form)() As T
        Return 住所録.My.MyProject.Forms.MainForm.MdiChildren.OfType(Of T)().Single(Function(f) f.Visible)
    End Function

    Private Reply As DialogResult = DialogResult.OK
    Private Shown As New List(Of String)
    Private Boxes As Timer

    ''' <summary>
    ''' Answers every message box that the program opens, OK unless a test's Answer says
    ''' otherwise, and keeps its text; one that no test asked for fails the test at its end.
    ''' </summary>
    Private Sub AnswerBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            Shown.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
            box.DialogResult = Reply
        Next
    End Sub

    ''' <summary>Runs the action, answering its message boxes so, and gives back their texts.</summary>
    Protected Function Answer(ByVal result As DialogResult, ByVal action As Action) As List(Of String)
        Assert.Empty(Shown)
        Reply = result
        action()
        Reply = DialogResult.OK
        Dim texts = Shown
        Shown = New List(Of String)
        Return texts
    End Function

    ''' <summary>A click on a grid's cell, as the grid raises it.</summary>
    Protected Shared Sub ClickCell(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        住所録.My.MyProject.Forms.MainForm = Nothing
        Set1.DBAcsClose()
        Boxes.Dispose()
        Assert.Empty(Shown)
    End Sub
End Class

Public Module Grids
    ''' <summary>The names in a grid: column 名前 where there is one, else every cell with text.</summary>
    Public Function Names(ByVal grid As DataGridView) As List(Of String)
        Dim column = grid.Columns.Cast(Of DataGridViewColumn)().FirstOrDefault(Function(c) c.Name = "名前")
        Return grid.Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)()) _
            .Where(Function(c) If(column Is Nothing, CStr(c.Value) <> "", c.OwningColumn Is column)).Select(Function(c) CStr(c.Value)).ToList()
    End Function
End Module
