''' <summary>
''' Lays out four chart controls in a two-by-two grid on the form. On load, each chart's options are
''' filled. procIMinChart loads data into all four charts and puts dbVName in the title. On Shown,
''' each chart gets half the width by half the height less 20, minus 5 pixels. For example, an
''' 800x600 form gives 395x275 charts, with First and Second on top and Third and Fourth below.
''' </summary>
Public Class frmMChart

    Private Sub frmMChart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FirstChart.PopulateOptions()
        SecondChart.PopulateOptions()
        ThirdChart.PopulateOptions()
        FourthChart.PopulateOptions()

    End Sub

    Public Sub procIMinChart()
        FirstChart.LoadData()
        SecondChart.LoadData()
        ThirdChart.LoadData()
        FourthChart.LoadData()

        Me.Text = "Chart :: " & dbVName

    End Sub

    Private Sub frmMChart_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim halfW As Integer = Me.Width / 2, halfH As Integer = (Me.Height / 2 - 20)

        FirstChart.Size = New Size(halfW - 5, halfH - 5)
        SecondChart.Size = New Size(halfW - 5, halfH - 5)
        ThirdChart.Size = New Size(halfW - 5, halfH - 5)
        FourthChart.Size = New Size(halfW - 5, halfH - 5)


        FirstChart.Location = New Point(5, 2)
        ThirdChart.Location = New Point(5, halfH + 2)
        SecondChart.Location = New Point(halfW + 2, 2)
        FourthChart.Location = New Point(halfW + 2, halfH + 2)
    End Sub


End Class
