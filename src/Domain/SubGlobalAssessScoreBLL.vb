Imports System.Configuration
Imports System.Data.Common

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Each public call opens its own connection through OpenConnection and disposes it before
    ''' returning.
    ''' </summary>
    Public Class SubGlobalAssessScoreBLL

        ''' <summary>
        ''' The SELECT and the INSERT share this list, and Save derives its parameter names from it.
        ''' A new column here also needs a DTO property and an AddParameter call in Execute.
        ''' </summary>
        Private Const Scores As String = "SAN_WEIGHTCHANGE, SAN_CHANGEFOOD, SAN_GISYMPTOM, SAN_FUNCSTATUS, SAN_DISEASESTATE, SAN_LOSSOFSUBFAT, SAN_PRESENCEOEDEMA"

        Public Function GetSubglobalAssessment(ByVal WhrCond As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using con As DbConnection = OpenConnection()
                Using cmd As DbCommand = con.CreateCommand()
                    cmd.CommandText = "SELECT SAC_SLNO, " & Scores & ", SAD_EDDATE FROM DT_SUBGLOBALASSESSSCORE WHERE " & WhrCond
                    For i As Integer = 0 To values.Length - 1
                        AddParameter(cmd, "@p" & i, values(i))
                    Next
                    ' Load consumes the whole reader, so dt keeps the rows after the connection
                    ' closes.
                    dt.Load(cmd.ExecuteReader())
                End Using
            End Using
            Return dt
        End Function

        Public Function Save(ByVal dtoScore As SubGlobalAssessScoreDto) As Integer
            Return Execute("INSERT INTO DT_SUBGLOBALASSESSSCORE (PT_NO, VSC_SLNO, IP_NO, DO_CODE, US_CODE, MH_CODE, SAD_EDDATE, " & Scores & ") " &
                           "VALUES (@PT_NO, @VSC_SLNO, @IP_NO, @DO_CODE, @US_CODE, @MH_CODE, @SAD_EDDATE, @" & Scores.Replace(", ", ", @") & ")", dtoScore)
        End Function

        ''' <summary>
        ''' Matches only on SAC_SLNO and leaves PT_NO, VSC_SLNO and IP_NO unchanged. If no row has
        ''' that key, it returns 0.
        ''' </summary>
        Public Function Update(ByVal dtoScore As SubGlobalAssessScoreDto) As Integer
            Return Execute("UPDATE DT_SUBGLOBALASSESSSCORE SET DO_CODE = @DO_CODE, US_CODE = @US_CODE, MH_CODE = @MH_CODE, SAD_EDDATE = @SAD_EDDATE, " &
                           "SAN_WEIGHTCHANGE = @SAN_WEIGHTCHANGE, SAN_CHANGEFOOD = @SAN_CHANGEFOOD, SAN_GISYMPTOM = @SAN_GISYMPTOM, SAN_FUNCSTATUS = @SAN_FUNCSTATUS, " &
                           "SAN_DISEASESTATE = @SAN_DISEASESTATE, SAN_LOSSOFSUBFAT = @SAN_LOSSOFSUBFAT, SAN_PRESENCEOEDEMA = @SAN_PRESENCEOEDEMA WHERE SAC_SLNO = @SAC_SLNO", dtoScore)
        End Function

        Private Function Execute(ByVal strSql As String, ByVal dtoScore As SubGlobalAssessScoreDto) As Integer
            Using con As DbConnection = OpenConnection()
                Using cmd As DbCommand = con.CreateCommand()
                    cmd.CommandText = strSql
                    AddParameter(cmd, "@SAC_SLNO", dtoScore.sac_slno)
                    AddParameter(cmd, "@PT_NO", dtoScore.PT_No)
                    AddParameter(cmd, "@VSC_SLNO", dtoScore.VSC_SLNO)
                    AddParameter(cmd, "@IP_NO", dtoScore.IP_NO)
                    AddParameter(cmd, "@DO_CODE", dtoScore.Do_Code)
                    AddParameter(cmd, "@US_CODE", dtoScore.US_Code)
                    AddParameter(cmd, "@MH_CODE", dtoScore.mh_code)
                    AddParameter(cmd, "@SAD_EDDATE", dtoScore.sac_date)
                    AddParameter(cmd, "@SAN_WEIGHTCHANGE", dtoScore.SAN_WEIGHTCHANGE)
                    AddParameter(cmd, "@SAN_CHANGEFOOD", dtoScore.SAN_CHANGEFOOD)
                    AddParameter(cmd, "@SAN_GISYMPTOM", dtoScore.SAN_GISYMPTOM)
                    AddParameter(cmd, "@SAN_FUNCSTATUS", dtoScore.SAN_FUNCSTATUS)
                    AddParameter(cmd, "@SAN_DISEASESTATE", dtoScore.SAN_DISEASESTATE)
                    AddParameter(cmd, "@SAN_LOSSOFSUBFAT", dtoScore.SAN_LOSSOFSUBFAT)
                    AddParameter(cmd, "@SAN_PRESENCEOEDEMA", dtoScore.SAN_PRESENCEOEDEMA)
                    Return cmd.ExecuteNonQuery()
                End Using
            End Using
        End Function

        Private Sub AddParameter(ByVal cmd As DbCommand, ByVal strName As String, ByVal value As Object)
            Dim param As DbParameter = cmd.CreateParameter()
            param.ParameterName = strName
            ' Nothing becomes DBNull, so the column gets SQL NULL. The scores and the date are
            ' value types and are never Nothing, so only the string fields can arrive as NULL.
            param.Value = If(value, DBNull.Value)
            cmd.Parameters.Add(param)
        End Sub

        ''' <summary>
        ''' The provider is chosen at runtime from the ProviderName of the "Dietary" connection
        ''' string. The connection is returned already open, and the caller must dispose it.
        ''' </summary>
        Private Function OpenConnection() As DbConnection
            Dim setting As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("Dietary")
            Dim con As DbConnection = DbProviderFactories.GetFactory(setting.ProviderName).CreateConnection()
            con.ConnectionString = setting.ConnectionString
            con.Open()
            Return con
        End Function

    End Class

End Namespace
