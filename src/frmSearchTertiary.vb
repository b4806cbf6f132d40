' The search dialog of frmSecondUmpire: frmSearchSecondary listing the second umpires (tblTertiary)
' in place of the first, so the row picked is the row that gets edited or deleted.
Public Class frmSearchTertiary
    Inherits frmSearchSecondary

    Private Sub frmSearchTertiary_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim tertiary As New InformationDataSet.tblTertiaryDataTable
        Call New InformationDataSetTableAdapters.tblTertiaryTableAdapter().Fill(tertiary)
        InformationDataSet.tblSecondary.Clear()
        For Each row As DataRow In tertiary.Rows
            InformationDataSet.tblSecondary.Rows.Add(row.ItemArray)
        Next
    End Sub
End Class
