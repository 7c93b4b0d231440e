' 替身：VB6 兼容库的 FileListBox（本机取不到该库），列出 Path 中与 Pattern（以 ";" 分隔）相符的文件名。
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Class FileListBox
        Inherits System.Windows.Forms.ListBox

        Private lujing As String = System.IO.Directory.GetCurrentDirectory()
        Private moshi As String = "*.*"

        ''' <summary>
        ''' In this stub Path can only be set, whereas the compatibility FileListBox's Path can also
        ''' be read.
        ''' </summary>
        Public WriteOnly Property Path() As String
            Set(ByVal value As String)
                lujing = value
                Shuaxin()
            End Set
        End Property

        Public WriteOnly Property Pattern() As String
            Set(ByVal value As String)
                moshi = value
                Shuaxin()
            End Set
        End Property

        Private Sub Shuaxin()
            Items.Clear()
            Dim wenjian() As String = System.IO.Directory.GetFiles(lujing)
            System.Array.Sort(wenjian)
            For Each f As String In wenjian
                Dim ming As String = System.IO.Path.GetFileName(f)
                For Each p As String In moshi.Split(";"c)
                    If ming Like p Then
                        Items.Add(ming)
                        Exit For
                    End If
                Next
            Next
        End Sub
    End Class
End Namespace
