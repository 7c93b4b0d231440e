''' <summary>
''' Lets the user edit the catalog's project name, specification and company, which are kept in
''' Module1's shared fields. Load copies the fields into the three text boxes, and Button1 writes
''' them back before closing. Any close enables Form1 again.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = xiangmumc
        TextBox2.Text = xiangmugg
        TextBox3.Text = xiangmugs
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        xiangmumc = TextBox1.Text
        xiangmugg = TextBox2.Text
        xiangmugs = TextBox3.Text
        Me.Close()
    End Sub

    Private Sub Form2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Form1 was disabled by Button7 while this form is open.
        Form1.Enabled = True
    End Sub
End Class
