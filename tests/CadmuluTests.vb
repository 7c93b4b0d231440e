Imports System.Text.RegularExpressions

' 生成图纸目录: Button3 and cadmulu, drawing into the AutoCAD stand-in, whose lines are read back.
Public Class CadmuluTests
    Private Function Shengcheng() As String()
        Dim shuchu As New IO.StringWriter
        Dim yuan = Console.Out
        Console.SetOut(shuchu)
        Try
            Assert.Single(Huida(Sub() Dianji(F1().Button3), DialogResult.OK))
        Finally
            Console.SetOut(yuan)
        End Try
        Return shuchu.ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Sub Mulu_HangZongmuluTuceng()
        She("立柱框架|LCM1000-1|A3|附注一|False", "底座|LCM1000-2|A4||True", "横梁|LCM1000-3|A1|附注三|False")
        xiangmumc = "项目"
        xiangmugg = "规格"
        xiangmugs = "公司"
        F1().CheckBox1.Checked = False
        pcnmbl = True
        Dim hang = Shengcheng()
        Assert.Equal(MessageBoxButtons.OKCancel, Anniu)
        Dim wenzi = hang.Where(Function(h) h.StartsWith("TEXT")).Select(Function(h) Regex.Match(h, "\[(.*)\]").Groups(1).Value)
        Dim tou = {"项目", "规格", "公司", "序号", "图号", "图名", "图幅", "附注"}
        Dim yiqie = {"图纸目录"}.Concat(tou).Concat({"1", "LCM1000-1", "立柱框架", "A3", "附注一", "2", "LCM1000-2", "底座", "A4", "3", "LCM1000-3", "横梁", "A1", "附注三"})
        Assert.Equal(yiqie.Concat({"总目录"}).Concat(tou).Concat({"1", "LCM1000-2", "底座", "A4"}), wenzi)
        ' Each table has a line above and below every row and one beside every column.
        Assert.Equal(5 + 6 + 3 + 6, hang.Count(Function(h) h.StartsWith("LINE")))
        Assert.DoesNotContain(hang, Function(h) h.EndsWith("layer=0"))
        Assert.Equal(3, hang.Select(Function(h) h.Substring(h.IndexOf("layer="))).Distinct().Count())

        ' Without PCCAD everything stays on the current layer.
        pcnmbl = False
        Assert.All(Shengcheng(), Sub(h) Assert.EndsWith("layer=0", h))
    End Sub
End Class
