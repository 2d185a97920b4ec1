Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' One outpatient consultation: a doctor's visit of a patient.
    ''' </summary>
    Public Class OpConsultDto
        ''' <summary>
        ''' OpnKey is a Long, so an instance that was never filled carries 0. OtherDiagnosis starts
        ''' as an empty string, while the other String properties start as Nothing and VisitDate
        ''' starts as Date.MinValue.
        ''' </summary>
        Public Property OpnKey As Long
        Public Property OtherDiagnosis As String = ""
        Public Property DoctorCode As String
        Public Property VisitSlNo As String
        Public Property PatientNo As String
        Public Property UserCode As String
        Public Property VisitDate As Date
    End Class

    ''' <summary>
    ''' DepartmentCode starts as an empty string rather than Nothing, so a reader can compare or
    ''' concatenate it before anything sets it.
    ''' </summary>
    Public Class DoctorSettingsDto
        Public Property DepartmentCode As String = ""
    End Class

    ''' <summary>
    ''' Conditions of a query: column, operator, value and the conjunction before the next one.
    ''' </summary>
    Public Class Criteria
        ''' <summary>
        ''' Each entry is a four-element array in the order column, operator, value, conjunction.
        ''' The field is ReadOnly, so the list itself can never be replaced, but any caller can
        ''' still add or remove its entries.
        ''' </summary>
        Public ReadOnly Items As New List(Of String())

        ''' <summary>
        ''' Appends without checking anything. Duplicate conditions are kept, the order of calls is
        ''' the order of Items, and Nothing arguments go into the array as they are.
        ''' </summary>
        Public Sub Add(ByVal column As String, ByVal op As String, ByVal value As String, ByVal conjunction As String)
            Items.Add(New String() {column, op, value, conjunction})
        End Sub
    End Class

    ''' <summary>
    ''' The antenatal notes of one consultation with its course rows, obstetric remarks and the
    ''' patient's previous pregnancies.
    ''' </summary>
    Public Class AntenatalDTO
        ''' <summary>
        ''' The three lists are created with the object, so callers can add rows straight away; they
        ''' start empty, not Nothing.
        ''' </summary>
        Public Property lstAntenatalcourse As New List(Of AntenatalCourseDTO)
        Public Property ObsterticsRemarksList As New List(Of ObstetricsRemarks)
        Public Property lstPrevPreg As New List(Of PrevPregDTO)
        Public Property Gravida As String
        Public Property Para As String
        Public Property sPatOccupation As String
        Public Property sHusOccupation As String
        Public Property sHusBloodGroup As String
        Public Property sOtherDiagnosis As String
        ''' <summary>
        ''' The four totals are Integers and start at 0.
        ''' </summary>
        Public Property TotallivBirth As Integer
        Public Property TotalStillbirths As Integer
        Public Property TotalEctopic As Integer
        Public Property TotalAbortions As Integer
        Public Property StartOpnKey As Long
        Public Property ANC_REVIEW As String
        ''' <summary>
        ''' These Date properties cannot hold Nothing. One that was never set holds Date.MinValue,
        ''' and readers must tell that apart from a real date.
        ''' </summary>
        Public Property AND_TD1 As Date
        Public Property AND_TD2 As Date
        Public Property AND_TDAP As Date
        Public Property AND_ANTID As Date
        Public Property AND_INFLUVAC As Date
        Public Property ANC_USG1 As String
        Public Property ANC_USG2 As String
        Public Property ANC_USG3 As String
        Public Property ANC_USG4 As String
        Public Property ANC_USG5 As String
        Public Property ANC_USG6 As String
        Public Property ANC_POSTNATALDIET As String
        Public Property ANC_LOWSODIUM As String
        Public Property ANC_LOWCHOLESTROL As String
        Public Property ANC_PCOSDIET As String
        Public Property ANC_FOLLOWUP As String
        Public Property ANC_ANTENATALDIET As String
        Public Property ANC_IRONRICHDIET As String
        Public Property ACC_NIPT As String
        Public Property ANC_COUNSELING As String
        Public Property ANC_HIGHPROTEIN As String
        Public Property ANC_DIABETICDIET As String
        Public Property ANC_NORMALDIET As String
        Public Property ANC_OBSTETRICSCHART As String
    End Class

    ''' <summary>
    ''' One row of the course list. Coursedate and ReturnVisit are Dates, so when unset they hold
    ''' Date.MinValue. The measurements are kept as text, so a BP such as 110/70 is stored as typed.
    ''' </summary>
    Public Class AntenatalCourseDTO
        Public Property Coursedate As Date
        Public Property GestageD As String
        Public Property GestAgeU As String
        Public Property fundalht As String
        Public Property BP As String
        Public Property UrineSugar As String
        Public Property HB As String
        Public Property Presentation As String
        Public Property FH As String
        Public Property Liquorstate As String
        Public Property OdemaFT As String
        Public Property ReturnVisit As Date
        Public Property Signature As String
        Public Property HighRisk As String
        Public Property Weight As String
        Public Property Comments As String
        Public Property Complaints As String
        Public Property Removed As Boolean
    End Class

    ''' <summary>
    ''' One earlier pregnancy. The tests expect the page to renumber Slno 1, 2, ... after a row is
    ''' deleted. birthwt is a Double, while the other measures here are text.
    ''' </summary>
    Public Class PrevPregDTO
        Public Property Slno As Integer
        Public Property Year As String
        Public Property Gender As String
        Public Property GestAge As String
        Public Property birthwt As Double
        Public Property DelivaryType As String
        Public Property BirthPlace As String
        Public Property duration As String
        Public Property CurrentStatus As String
        Public Property Comments As String
        Public Property Removed As Boolean
        Public Property Docode As String
        Public Property OpnKey As Long
    End Class

    ''' <summary>
    ''' OPN_KEY is a String here, whereas OpConsultDto.OpnKey and PrevPregDTO.OpnKey are Longs, so
    ''' code that matches remarks to a consultation has to convert one side.
    ''' </summary>
    Public Class ObstetricsRemarks
        Public Property ORD_DATE As Date
        Public Property ORC_BLOODGROUP As String
        Public Property ORC_HAEMOGLOBIN As String
        Public Property ORC_URINE As String
        Public Property ORC_RBS As String
        Public Property ORC_GCT As String
        Public Property ORC_GTT As String
        Public Property ORC_HBSAG As String
        Public Property ORC_HIV As String
        Public Property ORC_VRDL As String
        Public Property ORC_TSH As String
        Public Property ORC_PLATELET As String
        Public Property ORC_HCV As String
        Public Property ORC_HBA1C As String
        Public Property ORC_FBS As String
        Public Property ORC_PPBS As String
        Public Property OPN_KEY As String
        Public Property Removed As Boolean
    End Class

End Namespace
