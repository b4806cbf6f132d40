Namespace InformationDataSetTableAdapters

    ''' <summary>
    ''' The work every table adapter shares: Fill reads all rows of the table or query that has the
    ''' DataTable's name from Information.mdb (My.Settings.InformationCnStr).
    ''' </summary>
    Public MustInherit Class InformationTableAdapter(Of T As DataTable)
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' When True, Fill empties the table first, so each call leaves just the current rows; when
        ''' False, the read rows join those already there, and a table with no primary key gets
        ''' duplicates.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True

        ''' <summary>
        ''' Returns the number of rows the adapter added or refreshed, so 0 means the source gave no
        ''' rows.
        ''' </summary>
        Public Function Fill(ByVal dataTable As T) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            ' Given only a connection string, the adapter builds its own connection, opening it
            ' for the read and closing it afterward, so callers manage no connection.
            Return New JetOleDb.OleDbDataAdapter("SELECT * FROM " & dataTable.TableName, My.Settings.InformationCnStr).Fill(dataTable)
        End Function
    End Class

    ''' <summary>
    ''' Each subclass only fixes T, so Fill accepts just its typed table, and that table's TableName
    ''' decides which table or query is read.
    ''' </summary>
    Public Class qryColorsTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.qryColorsDataTable)
    End Class

    Public Class qryPlayersInFloorTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.qryPlayersInFloorDataTable)
    End Class

    Public Class qryTeamPlayersTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.qryTeamPlayersDataTable)
    End Class

    Public Class tblAScorerTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.tblAScorerDataTable)
    End Class

    Public Class tblConferenceTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.tblConferenceDataTable)
    End Class

    Public Class tblScorerTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.tblScorerDataTable)
    End Class

    Public Class tblSecondaryTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.tblSecondaryDataTable)
    End Class

    Public Class tblShotClockTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.tblShotClockDataTable)
    End Class

    Public Class tblSiteTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.tblSiteDataTable)
    End Class

    Public Class tblTeamTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.tblTeamDataTable)
    End Class

    Public Class tblTertiaryTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.tblTertiaryDataTable)
    End Class

    Public Class tblTimerTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.tblTimerDataTable)
    End Class

    ''' <summary>
    ''' Like the others, this adds no members; a new table needs just another such subclass.
    ''' </summary>
    Public Class tblUmpireTableAdapter
        Inherits InformationTableAdapter(Of InformationDataSet.tblUmpireDataTable)
    End Class

End Namespace
