' 替身：VB6 兼容库的 DriveListBox（本机取不到该库），列出本机的驱动器。
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Class DriveListBox
        Inherits System.Windows.Forms.ComboBox

        Public Sub New()
            DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Items.AddRange(System.IO.Directory.GetLogicalDrives())
            SelectedItem = System.IO.Path.GetPathRoot(System.IO.Directory.GetCurrentDirectory())
        End Sub

        ''' <summary>
        ''' Read-only in this stub, unlike the library's Drive, which can also be set.
        ''' </summary>
        Public ReadOnly Property Drive() As String
            Get
                Return CStr(SelectedItem)
            End Get
        End Property
    End Class
End Namespace
