' 设置目录信息: Form2 opened as Button7 opens it.
Public Class Form2Tests
    <Fact>
    Sub Shezhi_QuedingBaocunGuanbiBuBaocun()
        xiangmumc = "旧名称"
        xiangmugg = "旧规格"
        xiangmugs = "旧公司"
        Dianji(F1().Button7)
        Assert.False(F1().Enabled)
        ' The default instance is fetched again after each opening, because once the default form
        ' is closed, the next access gives a new instance.
        Dim f2 = 图纸目录生成器.My.MyProject.Forms.Form2
        Assert.Equal({"旧名称", "旧规格", "旧公司"}, {f2.TextBox1.Text, f2.TextBox2.Text, f2.TextBox3.Text})
        f2.TextBox1.Text = "项目"
        f2.TextBox2.Text = "规格"
        f2.TextBox3.Text = "公司"
        f2.Button1.PerformClick()
        Assert.Equal({"项目", "规格", "公司"}, {xiangmumc, xiangmugg, xiangmugs})
        Assert.True(F1().Enabled)

        Dianji(F1().Button7)
        f2 = 图纸目录生成器.My.MyProject.Forms.Form2
        f2.TextBox1.Text = "不保存"
        ' Closing without Button1 leaves the shared fields as Button1 last saved them, but
        ' FormClosed still enables Form1.
        f2.Close()
        Assert.Equal("项目", xiangmumc)
        Assert.True(F1().Enabled)
    End Sub
End Class
