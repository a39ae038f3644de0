Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Carries one assessment row into Save and Update. Execute binds each property to the
    ''' parameter of the same column.
    ''' </summary>
    Public Class SubGlobalAssessScoreDto
        ''' <summary>
        ''' Record key: Update matches on it, and the insert doesn't use it.
        ''' </summary>
        Public Property sac_slno As String
        ''' <summary>
        ''' Stored in the SAD_EDDATE column.
        ''' </summary>
        Public Property sac_date As DateTime
        Public Property PT_No As String
        Public Property VSC_SLNO As String
        Public Property IP_NO As String
        Public Property Do_Code As String
        Public Property US_Code As String
        Public Property mh_code As String
        ''' <summary>
        ''' The scores are Integers, so an unset score is stored as 0, not NULL.
        ''' </summary>
        Public Property SAN_WEIGHTCHANGE As Integer
        Public Property SAN_CHANGEFOOD As Integer
        Public Property SAN_GISYMPTOM As Integer
        Public Property SAN_FUNCSTATUS As Integer
        Public Property SAN_DISEASESTATE As Integer
        Public Property SAN_LOSSOFSUBFAT As Integer
        Public Property SAN_PRESENCEOEDEMA As Integer
    End Class

End Namespace
