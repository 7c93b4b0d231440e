Imports System.Reflection

' Module1 holds one shared state, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Test helpers: Form1's default instance, clicks raised through the controls' own events,
' message boxes answered by the test, and the grid's rows as text.
Module Zhushou
    Public Const Yincang As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    Function F1() As Form1
        Return 图纸目录生成器.My.MyProject.Forms.Form1
    End Function

    Sub Dianji(ByVal kongjian As Object, Optional ByVal fangfa As String = "OnClick", Optional ByVal e As EventArgs = Nothing)
        Dim m As MethodInfo = Nothing
        Dim t As Type = kongjian.GetType()
        Do While m Is Nothing
            m = t.GetMethod(fangfa, Yincang Or BindingFlags.DeclaredOnly)
            t = t.BaseType
        Loop
        m.Invoke(kongjian, {If(e, EventArgs.Empty)})
    End Sub

    ' The buttons of the last message box that Huida answered.
    Public Anniu As MessageBoxButtons

    ' Runs dongzuo, answering each message box it shows with the next of daan; returns their texts.
    Function Huida(ByVal dongzuo As Action, ParamArray daan() As DialogResult) As List(Of String)
        Dim wenzi As New List(Of String)
        Dim daguo As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 30}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso daguo.Add(f) Then
                                       wenzi.Add(CStr(f.GetType().GetField("msgbox_text", Yincang).GetValue(f)))
                                       Anniu = f.GetType().GetField("msgbox_buttons", Yincang).GetValue(f)
                                       f.DialogResult = daan(wenzi.Count - 1)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            dongzuo()
        Finally
            t.Dispose()
        End Try
        Return wenzi
    End Function

    ' Fills the grid with rows "图名|图号|图幅|附注|总目录", as the insert routines leave it.
    Sub She(ParamArray hang() As String)
        Dim g As DataGridView = F1().DataGridView1
        g.RowCount = hang.Length
        For i = 0 To hang.Length - 1
            Dim c() As String = hang(i).Split("|"c)
            For j = 0 To 3
                g.Rows(i).Cells(j).Value = c(j)
            Next
            g.Rows(i).Cells(4).Value = CBool(c(4))
        Next
        lbzongshu = hang.Length
    End Sub

    Function Hang() As String()
        Dim g As DataGridView = F1().DataGridView1
        Dim r(g.RowCount - 1) As String
        For i = 0 To g.RowCount - 1
            Dim h As DataGridViewRow = g.Rows(i)
            r(i) = String.Join("|", Enumerable.Range(0, 5).Select(Function(j) CStr(h.Cells(j).Value)))
        Next
        Return r
    End Function

    ' A new empty folder holding the named empty files.
    Function Wenjianjia(ParamArray ming() As String) As String
        Dim d As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(d)
        For Each m In ming
            IO.File.WriteAllText(IO.Path.Combine(d, m), "")
        Next
        Return d
    End Function
End Module
