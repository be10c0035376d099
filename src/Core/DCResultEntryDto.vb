Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>A differential count result, as the entry page saves it, and the answer of the save.</summary>
    Public Class DCResultEntryDto
        ''' <summary>
        ''' Each count arrives as the text typed in the form and is stored as sent, with no check of
        ''' its value.
        ''' </summary>
        Public Property Neutro As String
        Public Property Lymph As String
        Public Property Eosin As String
        Public Property Mono As String
        Public Property Baso As String
        Public Property Blast As String
        Public Property PMyelo As String
        Public Property Myelo As String
        Public Property MMyelo As String
        Public Property Stab As String
        Public Property Others As String
        ''' <summary>
        ''' The page fills this with the chosen technician's code, and the save stores it in
        ''' DCRESULT as RPC_DONE.
        ''' </summary>
        Public Property EntryDone As String
        Public Property BillNo As String
        Public Property BmcCnt As String
        Public Property PdCode As String
        Public Property PdSubCode As String
        Public Property HideResult As String
        Public Property ProvisionalResult As String
        ''' <summary>
        ''' Serial of the stored DCRESULT row; read only when Mode is not "Save".
        ''' </summary>
        Public Property Slno As String
        ''' <summary>
        ''' Exactly "Save" inserts a new row; any other value updates the row whose serial is Slno.
        ''' </summary>
        Public Property Mode As String
        Public Property MultiHospitalCode As String
        Public Property UserCode As String
        Public Property OuCode As String
        ''' <summary>
        ''' Set only on the object the save returns: "T", "C" or "F".
        ''' </summary>
        Public Property ReturnStatus As String
        Public Property ReturnRemark As String
    End Class
End Namespace
