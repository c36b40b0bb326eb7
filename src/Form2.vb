''' <summary>
''' When the form loads, its browser shows one of three HTML pages from the application's napoveda
''' folder, chosen by Form1.Napoveda.
''' </summary>
Public Class Form2
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Cesta As String = My.Application.Info.DirectoryPath & "/napoveda/"
        ' Any value other than A, B or C navigates nowhere, so the browser stays blank.
        If Form1.Napoveda = "A" Then
            WebBrowser1.Navigate(Cesta & "tran_dat.html")
        End If
        If Form1.Napoveda = "B" Then
            WebBrowser1.Navigate(Cesta & "tran_aoi.html")
        End If
        If Form1.Napoveda = "C" Then
            WebBrowser1.Navigate(Cesta & "gen_aoi.html")
        End If
    End Sub
End Class
