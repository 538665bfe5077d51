''' <summary>
''' A small dialog that asks for a count from 1 to 10 and saves it to time.txt. KeyPress limits
''' typing to digits, backspace and period. On Enter, KeyDown validates the text, showing an error
''' box and returning on failure, otherwise overwrites the file and closes the form. Load positions
''' the form through MoveMyForm.
''' </summary>
Public Class inputform
    Private Sub input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles input.Click
        input.Text = ""
    End Sub

    Private Sub input_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles input.KeyDown
        ' KeyDown fires before KeyPress, so a lone "0" is cleared and the next typed digit
        ' replaces it.
        If input.Text = "0" Then
            input.Clear()
        End If
        If e.KeyCode = Keys.Enter Then
            If input.Text = "" Then
                MessageBox.Show("数値を入力してください", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim ringcount As Short
            Try
                ' Implicit conversion to Short rounds decimals such as "2.5" to 2 and throws on
                ' malformed or out-of-range text, which the Catch reports.
                ringcount = input.Text
            Catch ex As Exception
                MessageBox.Show("1～10の数値を入力してください", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                input.Text = ""
                Exit Sub
            End Try
            If ringcount < 1 Or ringcount > 10 Then
                MessageBox.Show("回数は1～10で入力してくだささい", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                input.Text = ""
                Exit Sub
            End If
            ' The relative path resolves against the process's current directory.
            Dim sw As New System.IO.StreamWriter("time.txt", False, System.Text.Encoding.Default) '書き込むファイルが既に存在している場合は、上書きする
            sw.WriteLine(ringcount)
            sw.Close()
            Me.Close()

        End If
    End Sub
    Private Sub ID_Text_KeyPress(ByVal KeyAscii As Integer)
        If Not Chr(KeyAscii) Like "[0-9]" Then
            KeyAscii = 0
        End If
    End Sub

    Private Sub input_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles input.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And e.KeyChar <> vbBack _
        And e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub
    Public Sub MoveMyForm()
        Dim X As Double, Y As Double
        ' For a 241 by 115 form, X = (241 + 241) / 2 = 241 and Y = (115 + 287.5) / 2 = 201.25,
        ' truncated by Rectangle to 201.
        X = (Me.DesktopBounds.Width + Me.Width) / 2
        Y = (Me.DesktopBounds.Height + Me.Height * 2.5) / 2
        Me.DesktopBounds = New Rectangle(X, Y, 241, 115)
    End Sub

    Private Sub inputform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MoveMyForm()
    End Sub
End Class
