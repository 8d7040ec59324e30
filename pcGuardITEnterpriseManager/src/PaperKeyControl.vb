''' <summary>
''' The paper key in five boxes, one group each; the key is the groups joined by "-".
''' </summary>
Public Class PaperKeyControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The boxes are public, so callers can read or set single groups; GetKeyString and
    ''' ClearKeyString use all five in order.
    ''' </summary>
    Public TextBox1 As New TextBox
    Public TextBox2 As New TextBox
    Public TextBox3 As New TextBox
    Public TextBox4 As New TextBox
    Public TextBox5 As New TextBox

    Public Sub New()
        Dim intLeft As Integer = 0
        For Each txtGroup As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5}
            ' Boxes are 60 wide and start 68 apart, leaving 8-pixel gaps, e.g. the fifth starts at
            ' 4*68 = 272.
            txtGroup.Location = New Point(intLeft, 2)
            txtGroup.Size = New Size(60, 20)
            txtGroup.CharacterCasing = CharacterCasing.Upper
            Me.Controls.Add(txtGroup)
            intLeft += 68
        Next
        ' After the loop intLeft is 5*68 = 340, so the width includes 8 pixels after the last box.
        Me.Size = New Size(intLeft, 26)
    End Sub

    Public Function GetKeyString() As String
        ' Each group is trimmed but empty groups are kept, so five empty boxes give "----".
        Return Trim(TextBox1.Text) & "-" & Trim(TextBox2.Text) & "-" & Trim(TextBox3.Text) & "-" & Trim(TextBox4.Text) & "-" & Trim(TextBox5.Text)
    End Function

    Public Sub ClearKeyString()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
    End Sub
End Class
