Public Class frmGravity

    Public FullSize As System.Drawing.Size
    Public startSize As System.Drawing.Size
    ' The client size of the design, read before the window exists: Mono then draws a caption
    ' and a border that the form's Size leaves no room for.
    Private designedClientSize As System.Drawing.Size

    Public Sub New()
        InitializeComponent()
        designedClientSize = Me.ClientSize
    End Sub

    ''' <summary>
    ''' Runs on Shown, so the growth is visible; FullSize must be read before Me.Size is shrunk.
    ''' </summary>
    Private Sub frmGravity_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' The designed client area and the frame the window has (on .NET this is Me.Size).
        FullSize = designedClientSize + Me.Size - Me.ClientSize

        startSize = PressureForm.btnGravity.Size

        Dim sizeDiff As System.Drawing.Size = FullSize - startSize

        Me.Size = startSize

        Dim i As Integer
        For i = 0 To 100 Step 5

            Me.Size = New System.Drawing.Size(CInt(startSize.Width + i / 100 * sizeDiff.Width), CInt(startSize.Height + i / 100 * sizeDiff.Height))
            Me.Refresh()
            ' The pause shrinks from 12 ms to 0, so the growth slows toward the end.
            System.Threading.Thread.Sleep(CInt((100 - i) / 8))

        Next

        lblplusminus.Text = Microsoft.VisualBasic.Chr(177)
        lblmpers.Text = "m/s" & Microsoft.VisualBasic.Chr(178)

        txtGrav.Text = NumStr(PressureForm.TP.Gravity, 7)
        txtGravUnc.Text = NumStr(PressureForm.TP.GravityUnc, 2)

    End Sub

    Private Sub Button2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseClick
        Me.Close()
    End Sub

    Private Sub txtGrav_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrav.Leave, txtGravUnc.Leave

    End Sub

    ''' <summary>
    ''' Losing focus also closes the dialog without saving.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click, Me.LostFocus
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With PressureForm

            ' Both numbers are checked before either is stored; a bad one leaves the dialog open.
            If Not IsNumeric(txtGrav.Text) Or Not IsNumeric(txtGravUnc.Text) Then
                MsgBox("Gravity and its uncertainty must be numbers")
                Exit Sub
            End If
            .TP.Gravity = CDbl(txtGrav.Text)
            .TP.GravityUnc = CDbl(txtGravUnc.Text)
            .btnGravity.Text = NumStr(.TP.Gravity, 7) & " " & Chr(177) & " " & txtGravUnc.Text & " m/s" & Chr(178)

        End With
        Me.Close()
    End Sub

    Private Sub btnMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMore.Click
        ' Disposing the default instance makes the next access create a fresh calculator form.
        frmGravityCalc.Dispose()
        frmGravityCalc.StartPosition = FormStartPosition.Manual
        frmGravityCalc.Location = Me.PointToScreen(New Point(-130, -1))
        frmGravityCalc.ShowDialog(Me)
    End Sub

    Private Sub frmGravity_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

    End Sub
End Class
