''' <summary>
''' Collects print options: defaults are set on load, and on closing the page box and two check
''' boxes are copied into public fields for the caller.
''' </summary>
Public Class Frm6YazdirNöbetDefteri
    Public SayfaNo As Integer
    Public HSgöster As Boolean
    Public NBTGöster As Boolean

    Private Sub Frm6YazdirNöbetDefteri_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtSayfaNo.Text = ""
        CBoxHS.Checked = True
        CBoxNbtÖgrt.Checked = True
    End Sub

    Private Sub Frm6YazdirNöbetDefteri_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Blank or non-numeric text gives 0.
        SayfaNo = CInt(Val(TxtSayfaNo.Text))
        HSgöster = False
        NBTGöster = False
        If CBoxHS.Checked = True Then HSgöster = True
        If CBoxNbtÖgrt.Checked = True Then NBTGöster = True
    End Sub
End Class
