''' <summary>
''' Keeps the five-column grid on Form1, the shared counters lbzongshu (row count) and lbdangqian
''' (zero-based current row), and the two status labels in step with each other. Insert, append,
''' prepend and delete routines change RowCount first and then shift cell values row by row. New
''' rows take tx1, tx2 and tx3 in columns 0 to 2. The move routines carry one saved row past its
''' neighbours and move the selection through lbdangqian. Save and load share a text layout of one
''' value per line: the row count, five lines per row, then xiangmumc, xiangmugg and xiangmugs,
''' while the export routine creates one empty .dwg file per lbb entry up to lbzongshu.
''' </summary>
Module Module2
    ''' <summary>
    ''' hang is a zero-based position from 0 to RowCount. The row at hang and all rows below it
    ''' shift down one.
    ''' </summary>
    Public Sub liebiaodangqianjiaru(ByVal hang As Integer)
        '在指定位置加入一行空行，并且将原列表向下移一行
        If hang = 0 Then
            ' The label is refreshed from lbdangqian only when inserting at position 0, and
            ' lbdangqian itself is never changed here.
            Form1.ToolStripStatusLabel4.Text = "当前操作第　" & (lbdangqian + 1) & "　行"
        End If
        ' The grid grows before the shift so that the bottom row exists as a copy target.
        Form1.DataGridView1.RowCount = Form1.DataGridView1.RowCount + 1
        ' When hang equals the old RowCount the loop range below is empty and only the new last
        ' row is filled.
        If Form1.DataGridView1.RowCount > 1 Then
            ' Copies run from the bottom up so each row is read before it is overwritten. Example:
            ' 3 rows, hang = 1: RowCount becomes 4, row 2 goes to 3, row 1 goes to 2, and row 1
            ' then takes the new values.
            For k = Form1.DataGridView1.RowCount To hang + 2 Step -1
                Form1.DataGridView1.Rows(k - 1).Cells(0).Value = Form1.DataGridView1.Rows(k - 2).Cells(0).Value
                Form1.DataGridView1.Rows(k - 1).Cells(1).Value = Form1.DataGridView1.Rows(k - 2).Cells(1).Value
                Form1.DataGridView1.Rows(k - 1).Cells(2).Value = Form1.DataGridView1.Rows(k - 2).Cells(2).Value
                Form1.DataGridView1.Rows(k - 1).Cells(3).Value = Form1.DataGridView1.Rows(k - 2).Cells(3).Value
                Form1.DataGridView1.Rows(k - 1).Cells(4).Value = Form1.DataGridView1.Rows(k - 2).Cells(4).Value
            Next
        End If
        ' Column 3 is cleared and column 4 set to False so the inserted row does not keep the
        ' values that were just copied down from it.
        Form1.DataGridView1.Rows(hang).Cells(0).Value = tx1
        Form1.DataGridView1.Rows(hang).Cells(1).Value = tx2
        Form1.DataGridView1.Rows(hang).Cells(2).Value = tx3
        Form1.DataGridView1.Rows(hang).Cells(3).Value = Nothing
        Form1.DataGridView1.Rows(hang).Cells(4).Value = False
        ' lbzongshu is read back from the grid instead of being incremented, so it always matches
        ' RowCount after the call.
        lbzongshu = Form1.DataGridView1.RowCount
        Form1.ToolStripStatusLabel3.Text = "共　" & lbzongshu & "　行"
    End Sub

    ''' <summary>
    ''' Appends one row at the bottom from tx1, tx2 and tx3. Unlike the other insert routines it
    ''' never writes column 3.
    ''' </summary>
    Public Sub liebiaozuihouyihangjiaru()
        '在最后一行加入一行，并且将全部信息复制
        If lbdangqian = 0 Then
            Form1.ToolStripStatusLabel4.Text = "当前操作第　" & (lbdangqian + 1) & "　行"
        End If
        Form1.DataGridView1.RowCount = Form1.DataGridView1.RowCount + 1
        Form1.DataGridView1.Rows(Form1.DataGridView1.RowCount - 1).Cells(0).Value = tx1
        Form1.DataGridView1.Rows(Form1.DataGridView1.RowCount - 1).Cells(1).Value = tx2
        Form1.DataGridView1.Rows(Form1.DataGridView1.RowCount - 1).Cells(2).Value = tx3
        ' Column 3 of the new row is left as the grid created it.
        Form1.DataGridView1.Rows(Form1.DataGridView1.RowCount - 1).Cells(4).Value = False
        lbzongshu = Form1.DataGridView1.RowCount
        Form1.ToolStripStatusLabel3.Text = "共　" & lbzongshu & "　行"
    End Sub
    ''' <summary>
    ''' Does the same as inserting at position 0. The label check reads lbzongshu, so it fires only
    ''' when the list was empty before the call.
    ''' </summary>
    Public Sub liebiaodiyhangjiaru()
        '在最后一行加入一行，并且将全部信息顺序下移，第一行填入文字
        If lbzongshu = 0 Then
            Form1.ToolStripStatusLabel4.Text = "当前操作第　" & (lbdangqian + 1) & "　行"
        End If
        Form1.DataGridView1.RowCount = Form1.DataGridView1.RowCount + 1
        If Form1.DataGridView1.RowCount > 1 Then
            ' Example: 2 rows become 3; k = 3 copies row 1 to row 2, k = 2 copies row 0 to row 1,
            ' and row 0 is then overwritten with the new values.
            For k = Form1.DataGridView1.RowCount To 2 Step -1
                Form1.DataGridView1.Rows(k - 1).Cells(0).Value = Form1.DataGridView1.Rows(k - 2).Cells(0).Value
                Form1.DataGridView1.Rows(k - 1).Cells(1).Value = Form1.DataGridView1.Rows(k - 2).Cells(1).Value
                Form1.DataGridView1.Rows(k - 1).Cells(2).Value = Form1.DataGridView1.Rows(k - 2).Cells(2).Value
                Form1.DataGridView1.Rows(k - 1).Cells(3).Value = Form1.DataGridView1.Rows(k - 2).Cells(3).Value
                Form1.DataGridView1.Rows(k - 1).Cells(4).Value = Form1.DataGridView1.Rows(k - 2).Cells(4).Value
            Next
        End If
        Form1.DataGridView1.Rows(0).Cells(0).Value = tx1
        Form1.DataGridView1.Rows(0).Cells(1).Value = tx2
        Form1.DataGridView1.Rows(0).Cells(2).Value = tx3
        Form1.DataGridView1.Rows(0).Cells(3).Value = Nothing
        Form1.DataGridView1.Rows(0).Cells(4).Value = False
        lbzongshu = Form1.DataGridView1.RowCount
        Form1.ToolStripStatusLabel3.Text = "共　" & lbzongshu & "　行"
    End Sub

    ''' <summary>
    ''' Removes one row and refreshes lbzongshu and the row-count label.
    ''' </summary>
    Public Sub liebiaoshanchu(ByVal hang As Integer)
        '删除指定行
        If lbdangqian + 1 = Form1.DataGridView1.RowCount Then
            Form1.DataGridView1.RowCount = Form1.DataGridView1.RowCount - 1
            ' lbdangqian steps back to stay inside the grid. Example: 5 rows with lbdangqian 4
            ' leave 4 rows with lbdangqian 3. Removing the only row leaves lbdangqian at -1.
            lbdangqian = lbdangqian - 1
            Form1.ToolStripStatusLabel4.Text = "当前操作第　" & (lbdangqian + 1) & "　行"
            lbzongshu = Form1.DataGridView1.RowCount
            Form1.ToolStripStatusLabel3.Text = "共　" & lbzongshu & "　行"
            Exit Sub

        Else
            ' Rows after hang move up one and the last row is dropped. Example: 4 rows, hang = 1:
            ' rows 2 and 3 go to 1 and 2, and RowCount becomes 3.
            For m = hang To Form1.DataGridView1.RowCount - 2
                Form1.DataGridView1.Rows(m).Cells(0).Value = Form1.DataGridView1.Rows(m + 1).Cells(0).Value
                Form1.DataGridView1.Rows(m).Cells(1).Value = Form1.DataGridView1.Rows(m + 1).Cells(1).Value
                Form1.DataGridView1.Rows(m).Cells(2).Value = Form1.DataGridView1.Rows(m + 1).Cells(2).Value
                Form1.DataGridView1.Rows(m).Cells(3).Value = Form1.DataGridView1.Rows(m + 1).Cells(3).Value
                Form1.DataGridView1.Rows(m).Cells(4).Value = Form1.DataGridView1.Rows(m + 1).Cells(4).Value
            Next
            ' lbdangqian is not changed in this branch, so the same index now holds the row that
            ' followed the deleted one. When hang is the last index the loop is empty and the row
            ' is simply dropped.
            Form1.DataGridView1.RowCount = Form1.DataGridView1.RowCount - 1

            lbzongshu = Form1.DataGridView1.RowCount
            Form1.ToolStripStatusLabel3.Text = "共　" & lbzongshu & "　行"
        End If

    End Sub

    ''' <summary>
    ''' Moves row hang down buchang places, and the rows it passes each move up one. hang + buchang
    ''' must be below RowCount.
    ''' </summary>
    Public Sub liebiaoxiayi(ByVal hang As Integer, ByVal buchang As Integer)
        '将某一行下移，步长为buchang
        Dim tp1 As String, tp2 As String, tp3 As String, tp4 As String, bv As Boolean
        ' Row hang is saved first because the loop overwrites it with row hang + 1.
        tp1 = Form1.DataGridView1.Rows(hang).Cells(0).Value
        tp2 = Form1.DataGridView1.Rows(hang).Cells(1).Value
        tp3 = Form1.DataGridView1.Rows(hang).Cells(2).Value
        tp4 = Form1.DataGridView1.Rows(hang).Cells(3).Value
        bv = Form1.DataGridView1.Rows(hang).Cells(4).Value
        ' Example: hang = 2, buchang = 3: rows 3, 4 and 5 move to 2, 3 and 4, and the saved row
        ' lands at 5. With buchang = 0 the loop is empty and the row is written back in place.
        For k = hang To hang + buchang - 1
            Form1.DataGridView1.Rows(k).Cells(0).Value = Form1.DataGridView1.Rows(k + 1).Cells(0).Value
            Form1.DataGridView1.Rows(k).Cells(1).Value = Form1.DataGridView1.Rows(k + 1).Cells(1).Value
            Form1.DataGridView1.Rows(k).Cells(2).Value = Form1.DataGridView1.Rows(k + 1).Cells(2).Value
            Form1.DataGridView1.Rows(k).Cells(3).Value = Form1.DataGridView1.Rows(k + 1).Cells(3).Value
            Form1.DataGridView1.Rows(k).Cells(4).Value = Form1.DataGridView1.Rows(k + 1).Cells(4).Value
        Next
        Form1.DataGridView1.Rows(hang + buchang).Cells(0).Value = tp1
        Form1.DataGridView1.Rows(hang + buchang).Cells(1).Value = tp2
        Form1.DataGridView1.Rows(hang + buchang).Cells(2).Value = tp3
        Form1.DataGridView1.Rows(hang + buchang).Cells(3).Value = tp4
        Form1.DataGridView1.Rows(hang + buchang).Cells(4).Value = bv
        ' The highlight moves from lbdangqian, so hang must equal lbdangqian to keep it on the
        ' moved row.
        Form1.DataGridView1.Rows(lbdangqian).Selected = False
        ' The selection is cleared on the old index and set on the new one, so exactly this one
        ' row is highlighted by this routine.
        lbdangqian = lbdangqian + buchang
        Form1.ToolStripStatusLabel4.Text = "当前操作第　" & (lbdangqian + 1) & "　行"
        Form1.DataGridView1.Rows(lbdangqian).Selected = True
    End Sub
    ''' <summary>
    ''' Moves row hang up buchang places, and the rows it passes each move down one. hang - buchang
    ''' must not be below 0.
    ''' </summary>
    Public Sub liebiaoshangyi(ByVal hang As Integer, ByVal buchang As Integer)
        '将某一行上移
        Dim tp1 As String, tp2 As String, tp3 As String, tp4 As String, bv As Boolean
        ' Row hang is saved first because the loop below overwrites it with the row above.
        tp1 = Form1.DataGridView1.Rows(hang).Cells(0).Value
        tp2 = Form1.DataGridView1.Rows(hang).Cells(1).Value
        tp3 = Form1.DataGridView1.Rows(hang).Cells(2).Value
        tp4 = Form1.DataGridView1.Rows(hang).Cells(3).Value
        bv = Form1.DataGridView1.Rows(hang).Cells(4).Value
        ' Example: hang = 5, buchang = 2: row 4 goes to 5, row 3 goes to 4, and the saved row lands
        ' at 3.
        For k = hang To hang - buchang + 1 Step -1
            Form1.DataGridView1.Rows(k).Cells(0).Value = Form1.DataGridView1.Rows(k - 1).Cells(0).Value
            Form1.DataGridView1.Rows(k).Cells(1).Value = Form1.DataGridView1.Rows(k - 1).Cells(1).Value
            Form1.DataGridView1.Rows(k).Cells(2).Value = Form1.DataGridView1.Rows(k - 1).Cells(2).Value
            Form1.DataGridView1.Rows(k).Cells(3).Value = Form1.DataGridView1.Rows(k - 1).Cells(3).Value
            Form1.DataGridView1.Rows(k).Cells(4).Value = Form1.DataGridView1.Rows(k - 1).Cells(4).Value
        Next
        ' The target is taken from lbdangqian, so it equals hang - buchang only when lbdangqian =
        ' hang.
        Form1.DataGridView1.Rows(lbdangqian - buchang).Cells(0).Value = tp1
        Form1.DataGridView1.Rows(lbdangqian - buchang).Cells(1).Value = tp2
        Form1.DataGridView1.Rows(lbdangqian - buchang).Cells(2).Value = tp3
        Form1.DataGridView1.Rows(lbdangqian - buchang).Cells(3).Value = tp4
        Form1.DataGridView1.Rows(lbdangqian - buchang).Cells(4).Value = bv
        ' lbdangqian and the selection follow the moved row, in the same way as in the move-down
        ' routine.
        Form1.DataGridView1.Rows(lbdangqian).Selected = False
        lbdangqian = lbdangqian - buchang
        Form1.ToolStripStatusLabel4.Text = "当前操作第　" & (lbdangqian + 1) & "　行"
        Form1.DataGridView1.Rows(lbdangqian).Selected = True
    End Sub

    Public Sub liebiaobaocun(ByVal fl As String)
        '将全部列表内容保存到文件内容
        Dim fs As New IO.FileStream(fl, IO.FileMode.Create, IO.FileAccess.Write)
        Dim i As Integer
        Dim sw As New IO.StreamWriter(fs)
        ' The count is written first so the loader knows how many five-line groups follow.
        sw.WriteLine(Form1.DataGridView1.RowCount)
        For i = 0 To Form1.DataGridView1.RowCount - 1
            ' An empty cell writes an empty line, so every row always takes exactly five lines.
            sw.WriteLine(Form1.DataGridView1.Rows(i).Cells(0).Value)
            sw.WriteLine(Form1.DataGridView1.Rows(i).Cells(1).Value)
            sw.WriteLine(Form1.DataGridView1.Rows(i).Cells(2).Value)
            sw.WriteLine(Form1.DataGridView1.Rows(i).Cells(3).Value)
            ' Column 4 is written as the text of its Boolean, which CBool reads back on load.
            sw.WriteLine(Form1.DataGridView1.Rows(i).Cells(4).Value)
        Next
        ' The three project values follow the rows and are read back in this same order.
        sw.WriteLine(xiangmumc)
        sw.WriteLine(xiangmugg)
        sw.WriteLine(xiangmugs)
        ' Closing the writer flushes it and also closes fs.
        sw.Close()
        Beep()
    End Sub
    Public Sub liebiaoduqu(ByVal fl As String)
        '从文件读取所有内容到表格
        On Error Resume Next
        Dim fs As New IO.FileStream(fl, IO.FileMode.Open, IO.FileAccess.Read)
        Dim i As Integer
        Dim sr As New IO.StreamReader(fs)
        ' The first line is converted to an Integer when it is assigned to RowCount, and a failed
        ' conversion sets Err.
        Form1.DataGridView1.RowCount = sr.ReadLine()
        ' A missing file or a first line that is no number leaves the list as it was.
        If Err.Number <> 0 Then
            sr.Close()
            Exit Sub
        End If
        ' lbzongshu is taken from the grid after it has been resized.
        lbzongshu = Form1.DataGridView1.RowCount
        For i = 0 To Form1.DataGridView1.RowCount - 1
            Form1.DataGridView1.Rows(i).Cells(0).Value = sr.ReadLine()
            Form1.DataGridView1.Rows(i).Cells(1).Value = sr.ReadLine()
            Form1.DataGridView1.Rows(i).Cells(2).Value = sr.ReadLine()
            Form1.DataGridView1.Rows(i).Cells(3).Value = sr.ReadLine()
            ' A line that CBool cannot convert is skipped with its cell left unchanged, and
            ' reading goes on with the next line.
            Form1.DataGridView1.Rows(i).Cells(4).Value = CBool(sr.ReadLine())
        Next
        xiangmumc = sr.ReadLine()
        xiangmugg = sr.ReadLine()
        xiangmugs = sr.ReadLine()
        sr.Close()
        Beep()
        Form1.ToolStripStatusLabel3.Text = "共　" & lbzongshu & "　行"
        ' After a load the current row is always reset to the first row.
        lbdangqian = 0
        Form1.ToolStripStatusLabel4.Text = "当前操作第　" & (lbdangqian + 1) & "　行"
    End Sub

    Public Sub daochu()
        '导出DWG文件
        On Error Resume Next

        ' Earlier exports are deleted first, and an error from an empty folder is ignored.
        Kill(Application.StartupPath & "\DWGfiles\*.dwg")

        Dim fsa As IO.FileStream
        Dim i As Integer
        For i = 0 To lbzongshu - 1
            ' The file name joins tuhao, tuming and tufu with no separator. The loop counts to
            ' lbzongshu, so lbb must hold at least that many entries.
            fsa = New IO.FileStream(Application.StartupPath & "\DWGfiles\" & lbb(i).tuhao & lbb(i).tuming & lbb(i).tufu & ".dwg", IO.FileMode.Create, IO.FileAccess.Write)
            ' Each file is created empty and closed at once.
            fsa.Close()
        Next
        ' This message is shown even when some files were not created, because errors are skipped.
        MsgBox("文件导出生成成功", , "列表操作提示")
    End Sub
End Module
