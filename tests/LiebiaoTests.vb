' The list window's jobs, run on Form1's default instance behind the expiry check in Form1_Load.
Public Class LiebiaoTests
    ''' <summary>
    ''' Status text for the current row, which takes the one-based row number; the spaces around {0}
    ''' are ideographic spaces, matching Form1's label.
    ''' </summary>
    Const Dangqian As String = "当前操作第　{0}　行"

    <Fact>
    Sub Liulan_ShuangjiWenjianjiaLiechuDwg()
        ' The fresh temp folder gets a subfolder named zi with four files, and only the two .dwg
        ' names, in either case, should reach FileListBox1.
        Dim d = Wenjianjia()
        Dim zi = IO.Directory.CreateDirectory(IO.Path.Combine(d, "zi")).FullName
        For Each m In {"a.dwg", "B.DWG", "c.txt", "d.dwg.bak"}
            IO.File.WriteAllText(IO.Path.Combine(zi, m), "")
        Next
        Dim dl = F1().DirListBox1
        dl.Path = d
        dl.SelectedItem = zi
        ' Dianji invokes the protected OnDoubleClick, so the stub's handler moves into the
        ' selected folder; the asserts then expect FileListBox1 to list that folder.
        Dianji(dl, "OnDoubleClick")
        Assert.Equal(zi, dl.Path)
        ' The names are sorted ordinally so the check does not depend on the list's own order,
        ' which puts B (66) before a (97); c.txt and d.dwg.bak must be absent.
        Assert.Equal({"B.DWG", "a.dwg"}, F1().FileListBox1.Items.Cast(Of String).OrderBy(Function(s) s, StringComparer.Ordinal))
    End Sub

    ''' <summary>
    ''' Setting Path reloads the items, so each name's index is looked up only after it; a name that
    ''' is not listed gives -1, which SetSelected rejects.
    ''' </summary>
    Private Sub Xuan(ByVal d As String, ParamArray ming() As String)
        Dim fl = F1().FileListBox1
        fl.Path = d
        fl.ClearSelected()
        For Each m In ming
            fl.SetSelected(fl.Items.IndexOf(m), True)
        Next
    End Sub

    <Fact>
    Sub Jiaru_SiZhongFangshi()
        ' The expected rows show where each route puts its file: ToolStripMenuItem3 puts it at row
        ' 0, and ToolStripMenuItem1 puts it at row lbdangqian, pushing that row down.
        Dim d = Wenjianjia("LCM1000-1立柱框架A3.dwg", "LCM1000-2底座.dwg", "LCM1000-3横梁A1.dwg")
        She()
        lbdangqian = -1
        Xuan(d, "LCM1000-2底座.dwg")
        Dianji(F1().FileListBox1, "OnDoubleClick")
        Xuan(d, "LCM1000-1立柱框架A3.dwg")
        F1().ToolStripMenuItem3.PerformClick()
        lbdangqian = 1
        Xuan(d, "LCM1000-3横梁A1.dwg")
        F1().ToolStripMenuItem1.PerformClick()
        ' 底座's name carries no sheet size, yet its row gets A3. Added rows always come with an
        ' empty 附注 and 总目录 False.
        Assert.Equal({"立柱框架|LCM1000-1|A3||False", "横梁|LCM1000-3|A1||False", "底座|LCM1000-2|A3||False"}, Hang())
        ' Every number is listed already, so nothing is added again.
        Xuan(d, "LCM1000-1立柱框架A3.dwg", "LCM1000-2底座.dwg", "LCM1000-3横梁A1.dwg")
        F1().ToolStripMenuItem2.PerformClick()
        Assert.Equal(3, F1().DataGridView1.RowCount)
        Assert.Equal("共　3　行", F1().ToolStripStatusLabel3.Text)
    End Sub

    <Fact>
    Sub Jiaru_ZhiYouTuhaoDeMingziQuTufu()
        ' Each name holds only a number and a size. GB5783-M10A4 must split into number GB5783-M10
        ' and size A4, which leaves the 图名 column empty.
        Dim d = Wenjianjia("GB5783-M10A4.dwg", "GB5782-M8A2.dwg", "GB5781-M6A1.dwg")
        She()
        Xuan(d, "GB5783-M10A4.dwg")
        F1().ToolStripMenuItem2.PerformClick()
        Xuan(d, "GB5782-M8A2.dwg")
        F1().ToolStripMenuItem3.PerformClick()
        lbdangqian = 1
        Xuan(d, "GB5781-M6A1.dwg")
        F1().ToolStripMenuItem1.PerformClick()
        ' ToolStripMenuItem2 lists GB5783 first, ToolStripMenuItem3 then puts GB5782 on row 0, and
        ' ToolStripMenuItem1 with lbdangqian 1 puts GB5781 between them.
        Assert.Equal({"|GB5782-M8|A2||False", "|GB5781-M6|A1||False", "|GB5783-M10|A4||False"}, Hang())
    End Sub

    <Fact>
    Sub Jiaru_XinHangBuDaiXiamianDeFuzhu()
        Dim d = Wenjianjia("LCM1000-2底座.dwg", "LCM1000-3横梁A1.dwg")
        ' The existing row has a note, and the new rows inserted above it must not pick up that
        ' note.
        She("立柱|X-1|A3|旧附注|False")
        lbdangqian = 0
        Xuan(d, "LCM1000-2底座.dwg")
        ' With lbdangqian 0, ToolStripMenuItem1 inserts above 立柱; ToolStripMenuItem3 then also
        ' goes to row 0, above that.
        F1().ToolStripMenuItem1.PerformClick()
        Xuan(d, "LCM1000-3横梁A1.dwg")
        F1().ToolStripMenuItem3.PerformClick()
        Assert.Equal({"横梁|LCM1000-3|A1||False", "底座|LCM1000-2|A3||False", "立柱|X-1|A3|旧附注|False"}, Hang())
    End Sub

    <Fact>
    Sub Xuanhang_DianjiDanyuange()
        She("A|1|A3||False", "B|2|A3||False", "C|3|A3||False")
        Dim g = F1().DataGridView1
        ' CurrentCell and the event args both name row 1, so the handler sees row 1 whichever it
        ' reads; the status shows that row one-based, as 2.
        g.CurrentCell = g.Rows(1).Cells(0)
        Dianji(g, "OnCellClick", New DataGridViewCellEventArgs(0, 1))
        Assert.Equal(1, lbdangqian)
        Assert.Equal(String.Format(Dangqian, 2), F1().ToolStripStatusLabel4.Text)
    End Sub

    <Fact>
    Sub Yidong_ShangyiXiayiDaoTou()
        She("A|1|A3||False", "B|2|A3||False", "C|3|A3|注|True", "D|4|A3||False", "E|5|A3||False")
        For Each c In {F1().ComboBox1, F1().ComboBox2}
            c.Items.Clear()
            c.Items.AddRange({4, 5})
        Next
        F1().ComboBox1.SelectedIndex = 1
        F1().ComboBox2.SelectedIndex = 0
        lbdangqian = 2
        ' Button5 takes row C from index 2 to the last index, 4, and lbdangqian follows it. The 注
        ' and True kept on C show that the whole row moves.
        Dianji(F1().Button5)
        Assert.Equal({"A", "B", "D", "E", "C"}, Hang().Select(Function(h) Left(h, 1)))
        Assert.Equal(4, lbdangqian)
        ' Button4 then takes C from index 4 straight to row 0 rather than one step up, and the
        ' other rows keep their order.
        Dianji(F1().Button4)
        Assert.Equal("C|3|A3|注|True", Hang()(0))
        Assert.Equal({"A", "B", "D", "E"}, Hang().Skip(1).Select(Function(h) Left(h, 1)))
        Assert.Equal(String.Format(Dangqian, 1), F1().ToolStripStatusLabel4.Text)
        ' Row 0 cannot move up.
        Dianji(F1().Button4)
        Assert.Equal(0, lbdangqian)
        Assert.Equal("C", Left(Hang()(0), 1))
    End Sub

    <Fact>
    Sub Shanchu_QuedingHouShan()
        She("A|1|A3||False", "B|2|A3||False", "C|3|A3||False")
        lbdangqian = 1
        ' Cancel keeps all three rows, and the prompt names the row one-based, so lbdangqian 1
        ' shows as 2.
        Dim w = Huida(Sub() Dianji(F1().Button6), DialogResult.Cancel)
        Assert.Equal({"要删除第 2 行吗？"}, w)
        Assert.Equal(3, F1().DataGridView1.RowCount)
        ' OK removes B, and lbdangqian stays 1, which now points at C, the last row; the next
        ' deletion relies on that.
        Huida(Sub() Dianji(F1().Button6), DialogResult.OK)
        Assert.Equal({"A", "C"}, Hang().Select(Function(h) Left(h, 1)))
        Assert.Equal("共　2　行", F1().ToolStripStatusLabel3.Text)
        ' Deleting the last row moves the current row up.
        Huida(Sub() Dianji(F1().Button6), DialogResult.OK)
        Assert.Equal({"A|1|A3||False"}, Hang())
        Assert.Equal(0, lbdangqian)
    End Sub

    <Fact>
    Sub BaocunDuqu_HangHeMuluXinxiHuilai()
        She("立柱框架|LCM1000-1|A3|附注|True", "底座|LCM1000-2|A4||False")
        xiangmumc = "项目"
        xiangmugg = "规格"
        xiangmugs = "公司"
        ' liebiaobaocun and liebiaoduqu are called directly with a path in a fresh folder.
        Dim wj = IO.Path.Combine(Wenjianjia(), "mulu.torletor")
        liebiaobaocun(wj)
        Dim yuan = Hang()
        ' The rows and the three catalog fields are overwritten here, so reading the file back has
        ' to restore both.
        She("X|9|A0||False")
        xiangmumc = ""
        xiangmugg = ""
        xiangmugs = ""
        liebiaoduqu(wj)
        Assert.Equal(yuan, Hang())
        ' The 总目录 column must come back as check box states True and False for the two rows.
        Assert.Equal(Of Object)(True, F1().DataGridView1.Rows(0).Cells(4).FormattedValue)
        Assert.Equal(Of Object)(False, F1().DataGridView1.Rows(1).Cells(4).FormattedValue)
        Assert.Equal({"项目", "规格", "公司"}, {xiangmumc, xiangmugg, xiangmugs})
        Assert.Equal("共　2　行", F1().ToolStripStatusLabel3.Text)
    End Sub

    <Fact>
    Sub Daochu_MeiHangYiGeDwg()
        ' Export writes into DWGfiles beside the executable. jiu.dwg is placed there first, and
        ' the expected list holds only the two new files, so the export must leave no older files.
        Dim mulu = IO.Path.Combine(Application.StartupPath, "DWGfiles")
        IO.Directory.CreateDirectory(mulu)
        IO.File.WriteAllText(IO.Path.Combine(mulu, "jiu.dwg"), "")
        She("立柱框架|LCM1000-1|A3||False", "底座|LCM1000-2|A4|附注|True")
        Dim w = Huida(Sub() F1().列表导出为DWG后缀名文件ToolStripMenuItem.PerformClick(), DialogResult.OK)
        Assert.Equal({"文件导出生成成功"}, w)
        ' Each file name joins 图号, 图名 and 图幅, for example LCM1000-2底座A4.dwg; 附注 and 总目录 do not
        ' appear in it.
        Assert.Equal({"LCM1000-1立柱框架A3.dwg", "LCM1000-2底座A4.dwg"}, IO.Directory.GetFiles(mulu).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f))
        ' Each file is closed again, so it can be opened for writing at once.
        For Each f In IO.Directory.GetFiles(mulu)
            IO.File.Open(f, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None).Close()
        Next
    End Sub

    <Fact>
    Sub Guanyu_LiangTiaoXiaoxi_Zhiding()
        ' The About label shows two message boxes one after the other, and Huida answers each with
        ' OK.
        Dim w = Huida(Sub() F1().ToolStripStatusLabel5.PerformClick(), DialogResult.OK, DialogResult.OK)
        Assert.Equal(2, w.Count)
        Assert.StartsWith("图纸目录生成器Ver2.4", w(0))
        Assert.EndsWith("torletor     2008.11.11", w(1))
        ' Each click flips TopMost and the label's text together.
        F1().ToolStripStatusLabel1.PerformClick()
        Assert.Equal("窗口置顶：开", F1().ToolStripStatusLabel1.Text)
        Assert.True(F1().TopMost)
        F1().ToolStripStatusLabel1.PerformClick()
        Assert.False(F1().TopMost)
    End Sub
End Class
