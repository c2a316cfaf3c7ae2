Public Class PieChart
    Public m_Parent As belnotec.BudgetSwift.Startup.BudgetSwift
    Private m_Chart As RadialChart
    Private m_dsBudgetItemTemp As DataSet = Nothing
    Private m_strSQL As String = String.Empty

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        m_Chart = New RadialChart
        AddHandler Load, AddressOf PieChartLoad
        AddHandler picChart.MouseMove, AddressOf PicChartMouseMove
        AddHandler btnSavePic_.Click, AddressOf BtnSavePicClick
    End Sub

    ' m_Parent is set by the opener after New, so the data is read when the form loads.
    Private Sub PieChartLoad(ByVal sender As Object, ByVal e As EventArgs)
        'Set Some Data Vars
        m_Parent.m_UpdatingTotals = True

        Me.m_strSQL = m_Parent.pDaBudgetItem.SelectCommand.CommandText
        ' Fill Table With Just Budget Item Data and Not Transactions
        Me.m_dsBudgetItemTemp = m_Parent.pDsBudgetItem1.Clone
        Me.m_dsBudgetItemTemp.Tables(0).DefaultView.RowFilter = String.Empty
        ' Constraint checks and index upkeep pause until EndLoadData, which rechecks them and
        ' throws if any row breaks one.
        Me.m_dsBudgetItemTemp.Tables(0).BeginLoadData()
        m_Parent.pDaBudgetItem.Fill(Me.m_dsBudgetItemTemp.Tables(0))
        Me.m_dsBudgetItemTemp.Tables(0).EndLoadData()
        m_Parent.m_UpdatingTotals = False
        'Set up Filters
        Me.m_dsBudgetItemTemp.Tables(0).DefaultView.RowFilter = "IsNull(Type, 0) <> -1 AND UserID = " & m_Parent.m_userid & ""
        m_UpdatePieChart(m_strSQL)
    End Sub

    Private Sub m_UpdatePieChart(ByVal strSQL As String)
        Me.m_Chart.Reset()
        For Each rwView As DataRowView In Me.m_dsBudgetItemTemp.Tables(0).DefaultView
            ' RadialChart reads each value as whole-number text.
            Me.m_Chart.AddEntry(CStr(rwView("ShortDescription")), CLng(rwView("InstalmentAmount")).ToString)
        Next
        Me.m_Chart.Render(picChart)
    End Sub

    Private Sub PicChartMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' While a button is held the picture keeps the mouse, so the point can lie outside it.
        If picChart.ClientRectangle.Contains(e.Location) Then m_Chart.UpdateHover(e.X, e.Y, picChart)
    End Sub

    Private Sub BtnSavePicClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim dlg As New SaveFileDialog
        dlg.Filter = "PNG (*.png)|*.png"
        If dlg.ShowDialog(Me) = DialogResult.OK Then SavePicture(dlg.FileName)
    End Sub

    Friend Sub SavePicture(ByVal fileName As String)
        picChart.Image.Save(fileName, Imaging.ImageFormat.Png)
    End Sub

End Class
