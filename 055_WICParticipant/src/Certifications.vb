''' <summary>
''' Stores Certification objects and picks one by date rules. CurrentCert and LatestCert both sort
''' the collection in place before choosing, so reading either one reorders the items for any code
''' that indexes them afterwards.
''' </summary>
Public Class Certifications
       Inherits DRALENIA.BPDS.BusinessObjectCollection

       Public Shadows Default Property Item(ByVal index As Integer) As Certification
           Get
               Return CType(MyBase.Item(index), Certification)
           End Get
           Set(ByVal Value As Certification)
               MyBase.Item(index) = Value
           End Set
       End Property

       Public ReadOnly Property CurrentCert() As Certification
           Get
               Dim currentCertExists As Boolean

               ' Newest created first, so the first valid certificate found is the latest valid
               ' one. With none valid, the latest EffectiveDate wins, or Nothing is returned when
               ' the collection is empty.
               Sort("CreateDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
               For Each cert As Certification In Me
                   If cert.IsValid Then
                       currentCertExists = True
                       Return cert
                   End If
               Next
               If Not currentCertExists Then
                   Sort("EffectiveDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
                   If Count > 0 Then Return Item(0) Else Return Nothing
               Else
                   Return Nothing
               End If
           End Get
       End Property

       Public ReadOnly Property LatestCert() As Certification
           Get
               Sort("CreateDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
               If Count > 0 Then Return Item(0) Else Return Nothing

           End Get
       End Property

       Public Function GetFirstCertByStartDate(ByVal StartDate As DateTime) As Certification
           Dim dtFirstIssued As Date = Date.MaxValue
           Dim retCert As New Certification
           Dim Cert As Certification
           Dim i As Integer
           For i = 0 To Count - 1
               Cert = Item(i)
               ' Keeps the smallest EffectiveDate among items with an exactly equal StartDate and
               ' a blank TerminationReasonCode; VB treats Nothing as equal to "". Ties keep the
               ' earlier item, and with no match a new Certification is returned, not Nothing.
               If Cert.StartDate = StartDate And Cert.EffectiveDate < dtFirstIssued And Cert.TerminationReasonCode = "" Then
                   dtFirstIssued = Cert.EffectiveDate
                   retCert = Cert
               End If
           Next

           Return retCert
       End Function

   End Class
