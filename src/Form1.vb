' Builds a list of drawing files from names picked in a drive/folder/file browser and lets the
' user reorder, save, load and export it. Picked names are split into shared fields tx1, tx2 and
' tx3 and checked against the grid before one of the list routines is called. The selected grid
' row, lbdangqian, is kept from cell clicks and used by every insert, delete and move action.
' Before output, the grid's five columns are copied into lbb, which cadmulu and daochu then use.
' The load handler sets the nm and pcnmbl flags and disables Button3 when no CAD install is found.
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility


Public Class Form1

    ''' <summary>
    ''' Fills both step combos with 1 to 200, which Button4 and Button5 read back as the move
    ''' distance, and selects 1 in each.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStripStatusLabel2.Text = Format(Now(), "Long Date")

        Dim i As Integer
        For i = 1 To 200
            ComboBox1.Items.Add(i)
            ComboBox2.Items.Add(i)
        Next
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0


        ' Reads the year from the first four characters of the long date. At or past the year in
        ' the code, it shows a message and ends the whole program.
        If CInt(Microsoft.VisualBasic.Left(Format(Now(), "Long Date"), 4)) >= 2010 Then
            MsgBox("授权使用日期到，程序将退出！", vbOKOnly, "请联系作者检查授权是否正确")
            End
        End If

        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine
        ' Open the registry key in "Read Only" mode.
        Dim RegSubKey As Microsoft.Win32.RegistryKey = RegKey.OpenSubKey("software\Autodesk\AutoCAD\", False)
        If RegSubKey IsNot Nothing Then
            ' Scans every subkey, so nm ends up holding the last name that starts with "R". nm is
            ' assigned only on a match, so without one it keeps whatever value it had before.
            For i = 0 To RegSubKey.SubKeyCount - 1
                If Microsoft.VisualBasic.Left(RegSubKey.GetSubKeyNames()(i), 1) = "R" Then
                    nm = RegSubKey.GetSubKeyNames()(i)
                End If
            Next
        End If


        ' With no such key, output is blocked by disabling Button3, which is the only path to
        ' cadmulu.
        If nm = "" Then
            MsgBox("没有检测安装autocad，本程序将不能绘制目录，请正确安装使用autocad2002～2009版本！", vbExclamation, "友情提示")
            Button3.Enabled = False
        End If

        Dim nm2 As String = ""
        If RegSubKey IsNot Nothing Then RegSubKey.Close()
        ' Unlike the first scan, this one stops at the first subkey starting with "PCCAD". nm2 is
        ' cleared after each miss, so it is empty when nothing matched.
        RegSubKey = RegKey.OpenSubKey("software\THSOFT\", False)
        If RegSubKey IsNot Nothing Then
            For i = 0 To RegSubKey.SubKeyCount - 1
                nm2 = RegSubKey.GetSubKeyNames()(i)
                If Microsoft.VisualBasic.Left(nm2, 5) = "PCCAD" Then
                    Exit For
                Else
                    nm2 = ""
                End If
            Next
        End If

        ' pcnmbl defaults to True and is cleared only when no matching subkey exists.
        pcnmbl = True
        If nm2 = "" Then
            MsgBox("没有检测安装pccad，本程序将不自动调整图层，请正确安装使用pccad2002～2008版本！", vbExclamation, "友情提示")
            pcnmbl = False
        End If
        If RegSubKey IsNot Nothing Then RegSubKey.Close()
    End Sub


    Private Sub DriveListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DriveListBox1.SelectedIndexChanged
        ' Changing the drive moves the folder list to that drive's path and points the file list
        ' at it.
        DirListBox1.Path = DriveListBox1.Drive
        FileListBox1.Path = DirListBox1.Path
    End Sub

    Private Sub DirListBox1_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles DirListBox1.Change
        FileListBox1.Path = DirListBox1.Path

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("mailto:author@mail.example")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("http://files.example/")
    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        ' The label text alone holds the toggle state, so TopMost follows whatever the label
        ' currently says.
        If ToolStripStatusLabel1.Text = "窗口置顶：开" Then
            ToolStripStatusLabel1.Text = "窗口置顶：关"
            Me.TopMost = False
        Else
            ToolStripStatusLabel1.Text = "窗口置顶：开"
            Me.TopMost = True
        End If
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataGridView1.RowCount = 0 Then Exit Sub
        ' The row index is 0-based and is shown 1-based. ChrW(12288), the ideographic space, pads
        ' the number on both sides.
        lbdangqian = DataGridView1.CurrentCell.RowIndex
        ToolStripStatusLabel4.Text = "当前操作第" & ChrW(12288) & (lbdangqian + 1) & ChrW(12288) & "行"
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If FileListBox1.SelectedIndex = -1 Then
            Exit Sub
        End If

        Dim nn As Integer
        ' Walks the selection from last to first. Each name is parsed into tx2 (the text before
        ' the first negative-Asc character or before the size), tx1 (the text after that up to the
        ' size) and tx3 (the size).
        For nn = FileListBox1.SelectedItems.Count To 1 Step -1
            Dim i As Integer
            Dim sss As String = ""
            tx1 = ""
            tx2 = ""
            tx3 = ""
            Dim at0 As Integer = 0

            ' SelectedItems is 0-based, so item nn-1 is used for counter nn.
            sss = FileListBox1.SelectedItems.Item(nn - 1)
            For i = 1 To Len(sss)
                ' Matches only a dot that has exactly three characters after it. Such a name has
                ' no double-byte text before its extension. "AB12A2.dwg" (length 10, dot at 7)
                ' gives tx3 "A2" from position 5 and tx2 "AB12". "AB12.dwg" has no "A" at position
                ' 3, so it gives tx3 "A3" and tx2 "AB12".
                If Mid(sss, i, 1) = "." And i + 3 = Len(sss) Then
                    If Mid(sss, Len(sss) - 5, 1) = "A" Then
                        tx3 = Mid(sss, Len(sss) - 5, 2)
                        tx2 = Microsoft.VisualBasic.Left(sss, Len(sss) - 6)

                    Else
                        tx3 = "A3"
                        tx2 = Microsoft.VisualBasic.Left(sss, Len(sss) - 4)

                    End If
                    at0 = 1
                    Exit For
                ElseIf Asc(Mid(sss, i, 1)) < 0 And Mid(sss, i, 1) <> "×" Then
                    tx2 = Microsoft.VisualBasic.Left(sss, i - 1)
                    Exit For
                End If
            Next

            If at0 = 0 Then
                ' Runs only when the loop exited on the negative-Asc character. For "AB12图名A2.dwg"
                ' (length 12), i is 5, position 7 holds "A", so tx3 is "A2" and tx1 is Mid(5,
                ' 12-5-5) = "图名". Without a size, the length drops by only 3, so tx1 keeps
                ' everything up to the dot.
                If Mid(sss, Len(sss) - 5, 1) = "A" Then
                    tx3 = Mid(sss, Len(sss) - 5, 2)
                    tx1 = Mid(sss, i, Len(sss) - i - 5)
                Else
                    tx3 = "A3"
                    tx1 = Mid(sss, i, Len(sss) - i - 3)
                End If

            End If
            Dim at1 As Integer = 0
            Dim at2 As Integer
            For at2 = 0 To DataGridView1.RowCount - 1
                ' A name counts as a duplicate when its non-empty tx2 matches column 1 of any row.
                ' When tx2 is empty, it counts as a duplicate when tx1 matches column 0.
                ' Duplicates are skipped silently.
                If tx2 = DataGridView1.Rows(at2).Cells(1).Value And tx2 <> "" Then
                    at1 = 1
                End If
                If tx2 = "" AndAlso tx1 = DataGridView1.Rows(at2).Cells(0).Value Then
                    at1 = 1
                End If
            Next

            ' With no row clicked yet, the index is forced to 0 before being passed on.
            If lbdangqian < 0 Then lbdangqian = 0
            If at1 = 0 Then liebiaodangqianjiaru(lbdangqian)

        Next
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If FileListBox1.SelectedIndex = -1 Then
            Exit Sub
        End If

        Dim nn As Integer
        ' Same parsing and duplicate test as ToolStripMenuItem1_Click, but it walks the selection
        ' first to last and calls liebiaozuihouyihangjiaru without a row index.
        For nn = 1 To FileListBox1.SelectedItems.Count
            Dim i As Integer
            Dim sss As String = ""
            tx1 = ""
            tx2 = ""
            tx3 = ""
            Dim at0 As Integer = 0

            sss = FileListBox1.SelectedItems.Item(nn - 1)
            For i = 1 To Len(sss)
                If Mid(sss, i, 1) = "." And i + 3 = Len(sss) Then
                    If Mid(sss, Len(sss) - 5, 1) = "A" Then
                        tx3 = Mid(sss, Len(sss) - 5, 2)
                        tx2 = Microsoft.VisualBasic.Left(sss, Len(sss) - 6)

                    Else
                        tx3 = "A3"
                        tx2 = Microsoft.VisualBasic.Left(sss, Len(sss) - 4)

                    End If
                    at0 = 1
                    Exit For
                ElseIf Asc(Mid(sss, i, 1)) < 0 And Mid(sss, i, 1) <> "×" Then
                    tx2 = Microsoft.VisualBasic.Left(sss, i - 1)
                    Exit For
                End If
            Next

            If at0 = 0 Then
                If Mid(sss, Len(sss) - 5, 1) = "A" Then
                    tx3 = Mid(sss, Len(sss) - 5, 2)
                    tx1 = Mid(sss, i, Len(sss) - i - 5)
                Else
                    tx3 = "A3"
                    tx1 = Mid(sss, i, Len(sss) - i - 3)
                End If

            End If
            Dim at1 As Integer = 0
            Dim at2 As Integer
            For at2 = 0 To DataGridView1.RowCount - 1
                If tx2 = DataGridView1.Rows(at2).Cells(1).Value And tx2 <> "" Then
                    at1 = 1
                End If
                If tx2 = "" AndAlso tx1 = DataGridView1.Rows(at2).Cells(0).Value Then
                    at1 = 1
                End If
            Next

            If at1 = 0 Then liebiaozuihouyihangjiaru()
        Next
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If FileListBox1.SelectedIndex = -1 Then
            Exit Sub
        End If

        Dim nn As Integer
        ' Same parsing and duplicate test as ToolStripMenuItem1_Click, walking the selection last
        ' to first, and then calls liebiaodiyhangjiaru.
        For nn = FileListBox1.SelectedItems.Count To 1 Step -1
            Dim i As Integer
            Dim sss As String = ""
            tx1 = ""
            tx2 = ""
            tx3 = ""
            Dim at0 As Integer = 0

            sss = FileListBox1.SelectedItems.Item(nn - 1)
            For i = 1 To Len(sss)
                If Mid(sss, i, 1) = "." And i + 3 = Len(sss) Then
                    If Mid(sss, Len(sss) - 5, 1) = "A" Then
                        tx3 = Mid(sss, Len(sss) - 5, 2)
                        tx2 = Microsoft.VisualBasic.Left(sss, Len(sss) - 6)

                    Else
                        tx3 = "A3"
                        tx2 = Microsoft.VisualBasic.Left(sss, Len(sss) - 4)

                    End If
                    at0 = 1
                    Exit For
                ElseIf Asc(Mid(sss, i, 1)) < 0 And Mid(sss, i, 1) <> "×" Then
                    tx2 = Microsoft.VisualBasic.Left(sss, i - 1)
                    Exit For
                End If
            Next

            If at0 = 0 Then
                If Mid(sss, Len(sss) - 5, 1) = "A" Then
                    tx3 = Mid(sss, Len(sss) - 5, 2)
                    tx1 = Mid(sss, i, Len(sss) - i - 5)
                Else
                    tx3 = "A3"
                    tx1 = Mid(sss, i, Len(sss) - i - 3)
                End If

            End If
            Dim at1 As Integer = 0
            Dim at2 As Integer
            For at2 = 0 To DataGridView1.RowCount - 1
                If tx2 = DataGridView1.Rows(at2).Cells(1).Value And tx2 <> "" Then
                    at1 = 1
                End If
                If tx2 = "" AndAlso tx1 = DataGridView1.Rows(at2).Cells(0).Value Then
                    at1 = 1
                End If
            Next

            If at1 = 0 Then liebiaodiyhangjiaru()
        Next
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        ' A negative lbdangqian means no row is selected, so nothing is deleted. Only OK in the
        ' confirmation proceeds.
        If lbdangqian < 0 Then Exit Sub
        Dim panduan As Integer = MsgBox("要删除第 " & (lbdangqian + 1) & " 行吗？", vbQuestion Or vbOKCancel, "执行删除行操作")
        If panduan <> vbOK Then Exit Sub
        liebiaoshanchu(lbdangqian)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Errors in the clamping and the move are ignored, not raised.
        On Error Resume Next
        ' Row 0 and an unset selection cannot move up.
        If lbdangqian < 1 Then Exit Sub
        Dim buchang As Integer
        If Val(ComboBox1.SelectedItem) >= 1 And Val(ComboBox1.SelectedItem) <= 200 Then
            buchang = Val(ComboBox1.SelectedItem)
            ' Caps the step at the row index so the row cannot pass the top. For row index 3, a
            ' step of 10 becomes 3, while a step of 3 stays 3.
            If buchang - 1 >= lbdangqian Then
                buchang = lbdangqian
            End If
        End If
        liebiaoshangyi(lbdangqian, buchang)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error Resume Next
        ' The last row cannot move down.
        If lbdangqian + 1 >= DataGridView1.RowCount Then Exit Sub
        Dim buchang As Integer
        If Val(ComboBox2.SelectedItem) >= 1 And Val(ComboBox2.SelectedItem) <= 200 Then
            buchang = Val(ComboBox2.SelectedItem)
            ' Caps the step at the number of rows below. For 10 rows and row index 6, a step of 5
            ' gives 5+6+1 = 12 ≥ 10, so the step becomes 10-6-1 = 3.
            If buchang + lbdangqian + 1 >= DataGridView1.RowCount Then
                buchang = DataGridView1.RowCount - lbdangqian - 1
            End If
        End If
        liebiaoxiayi(lbdangqian, buchang)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        System.Diagnostics.Process.Start("http://www.company.example/")

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Disables this form before showing Form2. Nothing here re-enables it.
        Me.Enabled = False
        Form2.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If DataGridView1.RowCount = 0 Then Exit Sub
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        ' Clearing FileName first means a cancelled dialog leaves it empty, which is reported as
        ' not saved.
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()
        If SaveFileDialog1.FileName <> "" Then
            liebiaobaocun(SaveFileDialog1.FileName)
            MsgBox("保存完毕", vbInformation, "保存文件列表")
        Else
            MsgBox("没有保存当前文件列表", vbExclamation, "保存文件列表错误")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If DataGridView1.RowCount <> 0 Then
            Dim dd As Integer = MsgBox("是否保存当前文件列表", vbQuestion Or vbOKCancel, "读取文件列表")
            ' Choosing OK reuses the save handler, including its own dialog and messages, before
            ' the load dialog opens.
            If dd = vbOK Then Call Button1_Click(Nothing, Nothing)
        End If

        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" Then
            liebiaoduqu(OpenFileDialog1.FileName)
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim cs(6) As String
        Dim kk, mk, bb, yi, p As Integer

        If DataGridView1.RowCount <> 0 Then

            ' Copies grid columns 0 to 4 into lbb in row order. yi becomes 1 if any row's column 4
            ' is True, and p counts those rows.
            For bb = 0 To DataGridView1.RowCount - 1
                lbb(bb).tuming = DataGridView1.Rows(bb).Cells(0).Value
                lbb(bb).tuhao = DataGridView1.Rows(bb).Cells(1).Value
                lbb(bb).tufu = DataGridView1.Rows(bb).Cells(2).Value
                lbb(bb).fuzhu = DataGridView1.Rows(bb).Cells(3).Value
                lbb(bb).zong = DataGridView1.Rows(bb).Cells(4).Value
                If lbb(bb).zong = True Then
                    yi = 1
                    p = p + 1
                End If
            Next
        End If
        mk = DataGridView1.RowCount
        cs(1) = "执行将当前列表项输出到AUTOCAD图纸目录表格操作"
        ' cs(2) to cs(4) are never set, so the prompt shows cs(1) followed by empty lines.
        cs(0) = cs(1) & vbLf & vbCr & cs(2) & vbLf & vbCr & cs(3) & vbLf & vbCr & cs(4)

        kk = MsgBox(cs(0), vbQuestion Or vbOKCancel, "执行生成图纸目录操作")
        ' Only OK goes on to output.
        If kk <> vbOK Then Exit Sub
        ' Passes the checked flag, the checked count and the total row count on to cadmulu.
        cadmulu(yi, p, mk)

    End Sub

    Private Sub ToolStripStatusLabel5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel5.Click
        Dim cs(10) As String
        Dim hh As String
        cs(1) = "图纸目录生成器Ver2.4"

        cs(2) = "程序设计：torletor"
        cs(3) = "Email：author@mail.example"
        cs(4) = "示例科技公司"


        Dim chuangkou As Integer
        hh = cs(1)
        ' Joins cs(1) to cs(4) with blank lines into the first dialog. The usage notes are shown
        ' in a second dialog afterwards.
        For chuangkou = 2 To 4
            hh = hh & vbLf & vbCr & vbLf & vbCr & cs(chuangkou)
        Next
        MsgBox(hh, vbOKOnly, "关于程序")

        Dim at2 As String
        at2 = "1、程序采用VB.net开发，需要.NET Framework 2.0支持。"
        at2 = at2 & vbCrLf & "2、支持Win2000、WinXP、Vista操作系统。"
        at2 = at2 & vbCrLf & "5、导出Dwg格式文件相关操作需同时安装AutoCad(2002～2009)+PcCad，生成的图形请自行保存。"
        at2 = at2 & vbCrLf & "6、如果在导出Dwg图形操作过程中长时间无响应，请在任务管理器中结束本程序和AUTOCAD进程。"
        at2 = at2 & vbCrLf
        at2 = at2 & vbCrLf & "                                                      torletor     2008.11.11"
        MsgBox(at2, vbOKOnly, "图纸目录生成器Ver2.4")


    End Sub

    Private Sub FileListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileListBox1.DoubleClick
        ' Double-clicking a file does the same as ToolStripMenuItem2, adding every selected name
        ' by that path.
        ToolStripMenuItem2_Click(Nothing, Nothing)
    End Sub

    Private Sub 列表导出为DWG后缀名文件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 列表导出为DWG后缀名文件ToolStripMenuItem.Click
        Dim bb As Integer
        If DataGridView1.RowCount = 0 Then Exit Sub

        ' Refreshes lbb from the grid, as Button3 does, so daochu sees the current rows, but
        ' without computing the checked flags.
        For bb = 0 To DataGridView1.RowCount - 1
            lbb(bb).tuming = DataGridView1.Rows(bb).Cells(0).Value
            lbb(bb).tuhao = DataGridView1.Rows(bb).Cells(1).Value
            lbb(bb).tufu = DataGridView1.Rows(bb).Cells(2).Value
            lbb(bb).fuzhu = DataGridView1.Rows(bb).Cells(3).Value
            lbb(bb).zong = DataGridView1.Rows(bb).Cells(4).Value
        Next
        daochu()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
