' 替身：AutoCAD（本机没有，不重建）。ProgId "AutoCAD.Application"，只含 cadmulu 调用的成员；
' 记下画出的直线和文字，ZoomExtents 时每个图元向标准输出写一行：种类、点、文字和字高、图层。
Imports System.Collections.Generic
Imports System.Globalization

<System.Runtime.InteropServices.ProgId("AutoCAD.Application")>
Public Class AcadApplication
    Public Property Visible As Boolean
    Public ReadOnly Property ActiveDocument As New AcadDocument

    ''' <summary>
    ''' This stub does not zoom anything. It writes one line for each drawn entity to standard
    ''' output, whereas AutoCAD zooms the view to the drawing's extents.
    ''' </summary>
    Public Sub ZoomExtents()
        For Each t As AcadEntity In ActiveDocument.ModelSpace.Tuyuan
            Console.WriteLine(t.ToString())
        Next
    End Sub
End Class

Public Class AcadDocument
    Public ReadOnly Property Layers As New AcadLayers
    Public ReadOnly Property ModelSpace As AcadModelSpace

    Public Sub New()
        ModelSpace = New AcadModelSpace(Layers)
    End Sub
End Class

Public Class AcadLayers
    Friend ReadOnly Mingcheng As New List(Of String) From {"0"}

    Public Sub Add(ByVal Name As String)
        If Not Mingcheng.Contains(Name) Then Mingcheng.Add(Name)
    End Sub
End Class

Public Class AcadModelSpace
    Friend ReadOnly Tuyuan As New List(Of AcadEntity)
    Private ReadOnly tuceng As AcadLayers

    Friend Sub New(ByVal layers As AcadLayers)
        tuceng = layers
    End Sub

    Public Function AddLine(ByVal StartPoint() As Double, ByVal EndPoint() As Double) As AcadEntity
        Return Jia("LINE " & Dian(StartPoint) & " " & Dian(EndPoint))
    End Function

    Public Function AddText(ByVal TextString As String, ByVal InsertionPoint() As Double, ByVal Height As Double) As AcadEntity
        Return Jia("TEXT " & Dian(InsertionPoint) & " h=" & Height.ToString(CultureInfo.InvariantCulture) & " [" & TextString & "]")
    End Function

    Private Function Jia(ByVal miaoshu As String) As AcadEntity
        Dim t As New AcadEntity(miaoshu, tuceng)
        Tuyuan.Add(t)
        Return t
    End Function

    Private Shared Function Dian(ByVal p() As Double) As String
        Return String.Format(CultureInfo.InvariantCulture, "({0},{1})", p(0), p(1))
    End Function
End Class

Public Class AcadEntity
    Private ReadOnly miaoshu As String
    Private ReadOnly tuceng As AcadLayers
    Private ceng As String = "0"

    Friend Sub New(ByVal m As String, ByVal layers As AcadLayers)
        miaoshu = m
        tuceng = layers
    End Sub

    ''' <summary>
    ''' In this stub Layer can only be set, whereas an AutoCAD entity's Layer can also be read.
    ''' </summary>
    Public WriteOnly Property Layer As String
        Set(ByVal value As String)
            If Not tuceng.Mingcheng.Contains(value) Then Throw New ArgumentException("图层不存在：" & value)
            ceng = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return miaoshu & " layer=" & ceng
    End Function
End Class
