' 替身：VB6 兼容库的 DirListBox（本机取不到该库），列出一个文件夹的上级链和子文件夹，双击进入文件夹。
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Class DirListBox
        Inherits System.Windows.Forms.ListBox

        Private lujing As String

        Public Event Change As System.EventHandler

        Public Sub New()
            Path = System.IO.Directory.GetCurrentDirectory()
        End Sub

        Public Property Path() As String
            Get
                Return lujing
            End Get
            Set(ByVal value As String)
                value = System.IO.Path.GetFullPath(value)
                If value = lujing Then Exit Property
                lujing = value
                Items.Clear()
                Dim d As New System.IO.DirectoryInfo(value)
                Do While d IsNot Nothing
                    Items.Insert(0, d.FullName)
                    d = d.Parent
                Loop
                SelectedIndex = Items.Count - 1
                Dim zi() As String = System.IO.Directory.GetDirectories(value)
                System.Array.Sort(zi)
                Items.AddRange(zi)
                RaiseEvent Change(Me, System.EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
            MyBase.OnDoubleClick(e)
            If SelectedItem IsNot Nothing Then Path = CStr(SelectedItem)
        End Sub
    End Class
End Namespace
