Module Module1
    ''' <summary>
    ''' 列表中的一行：图名、图号、图幅、附注，以及是否列入总目录。
    ''' </summary>
    Public Structure tuzhi
        Public tuming As String
        Public tuhao As String
        Public tufu As String
        Public fuzhu As String
        Public zong As Boolean
    End Structure

    ' Zero-based current row; below zero until a row is chosen.
    Public lbdangqian As Integer = -1
    Public lbzongshu As Integer
    ' Title, number and sheet size parsed from a file name.
    Public tx1 As String = ""
    Public tx2 As String = ""
    Public tx3 As String = ""
    ' AutoCAD version key found at start, and whether PCCAD was found.
    Public nm As String = ""
    Public pcnmbl As Boolean
    ' The catalog's project name, specification and company.
    Public xiangmumc As String = ""
    Public xiangmugg As String = ""
    Public xiangmugs As String = ""
    ' Form1 fills lbb by index without ReDim, so it has room for a long list.
    Public lbb(9999) As tuzhi

    ' Column edges (序号 图号 图名 图幅 附注) and row height of a catalog table.
    Private ReadOnly lie() As Double = {0, 15, 60, 120, 135, 170}
    Private Const hanggao As Double = 8

    Public Sub cadmulu(ByVal yi As Integer, ByVal p As Integer, ByVal mk As Integer)
        '在AUTOCAD中绘制图纸目录表格
        Dim acad As Object = CreateObject("AutoCAD.Application")
        acad.Visible = True
        ' Ticking CheckBox1 gives AutoCAD time to finish starting before anything is drawn.
        If Form1.CheckBox1.Checked Then System.Threading.Thread.Sleep(5000)
        Dim doc As Object = acad.ActiveDocument
        ' Layers are adjusted only when PCCAD was found at start.
        If pcnmbl Then
            doc.Layers.Add("粗实线")
            doc.Layers.Add("细实线")
            doc.Layers.Add("文字")
        End If

        Dim i, j As Integer
        Dim hang(mk - 1) As Integer
        For i = 0 To mk - 1
            hang(i) = i
        Next
        huabiao(doc.ModelSpace, 0, "图纸目录", hang)

        ' The total index holds the p rows ticked 总目录, beside the first table.
        If yi = 1 Then
            Dim zong(p - 1) As Integer
            For i = 0 To mk - 1
                If lbb(i).zong Then
                    zong(j) = i
                    j = j + 1
                End If
            Next
            huabiao(doc.ModelSpace, lie(5) + 30, "总目录", zong)
        End If
        acad.ZoomExtents()
    End Sub

    Private Sub huabiao(ByVal ms As Object, ByVal x0 As Double, ByVal biaoti As String, ByVal hang() As Integer)
        '画一张目录表：标题、表头，然后每行一条，序号从1起；表头在y=0以下
        Dim n As Integer = hang.Length
        Dim r, c As Integer
        wenzi(ms, biaoti, x0 + 70, 16, 6)
        wenzi(ms, xiangmumc, x0, 4, 3.5)
        wenzi(ms, xiangmugg, x0 + 60, 4, 3.5)
        wenzi(ms, xiangmugs, x0 + 120, 4, 3.5)
        ' The outer lines go on the frame layer, the others on the inner-line layer.
        For r = 0 To n + 1
            xian(ms, x0, -r * hanggao, x0 + lie(5), -r * hanggao, IIf(r = 0 Or r = n + 1, "粗实线", "细实线"))
        Next
        For c = 0 To 5
            xian(ms, x0 + lie(c), 0, x0 + lie(c), -(n + 1) * hanggao, IIf(c = 0 Or c = 5, "粗实线", "细实线"))
        Next
        Dim biaotou() As String = {"序号", "图号", "图名", "图幅", "附注"}
        For c = 0 To 4
            wenzi(ms, biaotou(c), x0 + lie(c) + 2, -hanggao + 2, 3.5)
        Next
        For r = 0 To n - 1
            Dim y As Double = -(r + 2) * hanggao + 2
            wenzi(ms, CStr(r + 1), x0 + lie(0) + 2, y, 3.5)
            wenzi(ms, lbb(hang(r)).tuhao, x0 + lie(1) + 2, y, 3.5)
            wenzi(ms, lbb(hang(r)).tuming, x0 + lie(2) + 2, y, 3.5)
            wenzi(ms, lbb(hang(r)).tufu, x0 + lie(3) + 2, y, 3.5)
            wenzi(ms, lbb(hang(r)).fuzhu, x0 + lie(4) + 2, y, 3.5)
        Next
    End Sub

    Private Sub xian(ByVal ms As Object, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal tuceng As String)
        Dim d1() As Double = {x1, y1, 0}
        Dim d2() As Double = {x2, y2, 0}
        Dim l As Object = ms.AddLine(d1, d2)
        If pcnmbl Then l.Layer = tuceng
    End Sub

    Private Sub wenzi(ByVal ms As Object, ByVal s As String, ByVal x As Double, ByVal y As Double, ByVal h As Double)
        '空文字不画
        If s = "" Then Exit Sub
        Dim d() As Double = {x, y, 0}
        Dim t As Object = ms.AddText(s, d, h)
        If pcnmbl Then t.Layer = "文字"
    End Sub
End Module
