Option Strict Off
Option Explicit On
Public Class Form1
    Public CB1index As Integer

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        DGV.Rows.Add(16)
        For I As Integer = 0 To 15
            DGV.Item(0, I).Value = I + 1
        Next
        Com1Max = ComboBox1.Items.Count
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim FQ() As String = Split(Replace(ComboBox1.SelectedItem, "MHz", ""), "-")
        CB1index = ComboBox1.SelectedIndex
        RXFQMin = FQ(0)
        RXFQMax = FQ(1)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then FILE_READ(OpenFileDialog1.FileName)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then FILE_WRITE(SaveFileDialog1.FileName)
    End Sub

    Private Sub DGV_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV.CellValueChanged
        If Forminit Or e.ColumnIndex <> 12 Then Exit Sub
        Dim JS As String = DGV.Item(12, e.RowIndex).Value & ""
        For Each BM As String In {Mid(JS, 1, 4), Mid(JS, 5, 4)}
            If Trim(BM) <> "" AndAlso ToneCodeInvalid(BM) Then
                MsgboxCH("编码错误", vbExclamation)
                Exit Sub
            End If
        Next
        DGV12_SET1(e.RowIndex, JS)
    End Sub
End Class
