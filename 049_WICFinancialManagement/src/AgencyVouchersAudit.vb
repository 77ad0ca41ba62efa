' Supplies the column layouts for two agency voucher audit spreadsheet reports and holds an audit
' dataset for an instance. The full voucher report has 19 headings, beginning with the check
' serial number. The participants report has 17, leaving out Check Serial Number and Issuing
' Clinic. Each shared function builds a new ArrayList on every call and does not read the instance
' dataset. Each format entry pairs a column range such as "A:A" with the format code "@". The
' functions can be called without constructing the class.
Imports WIC.Common

Public Class AgencyVouchersAudit
    Inherits BusinessManagerBase

#Region "Data Members"
    ''' <summary>
    ''' Dataset passed to the constructor and also exposed through the Dataset property.
    ''' </summary>
    Dim mDS As dsAgencyVoucherAudit
#End Region

#Region "Properties"
    Public Property Dataset() As dsAgencyVoucherAudit
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsAgencyVoucherAudit)
            mDS = Value
        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' Stores the reference it is given; it does not copy or check it, so Nothing is accepted.
    ''' </summary>
    Public Sub New(ByVal AgencyVoucherAuditDataset As dsAgencyVoucherAudit)
        MyBase.New()
        mDS = AgencyVoucherAuditDataset
    End Sub
    ''' <summary>
    ''' The order of the list sets the column order, so the first heading goes in column A. The 19
    ''' headings line up with the 19 ranges A through S returned by LoadVoucherAuditColumnFormat.
    ''' </summary>
    Public Shared Function LoadAgencyVouchersAuditReportHeader() As ArrayList
        Dim headers As New ArrayList
        Try
            headers.Add("Check Serial Number")
            headers.Add("Clinic Name")
            headers.Add("State WIC ID")
            headers.Add("Household ID")
            headers.Add("Household Size")
            headers.Add("Address")
            headers.Add("City")
            headers.Add("Zip Code")
            headers.Add("County")
            headers.Add("Annual Income Amount")
            headers.Add("Issuing Clinic")
            headers.Add("Date of Birth")
            headers.Add("Gender")
            headers.Add("Medical Assistance Flag")
            headers.Add("Certification Start Date")
            headers.Add("Issue Date")
            headers.Add("Staff ID")
            headers.Add("Void Flag")
            headers.Add("Void Date")
        Catch ex As Exception
            Throw ex
        End Try
        Return headers
    End Function
    ''' <summary>
    ''' Same order as the full report without its first heading and without Issuing Clinic. Example:
    ''' "Clinic Name" moves from column B to A, and "Void Date" moves from S to Q.
    ''' </summary>
    Public Shared Function LoadVoucherAuditParticipantsReportHeader() As ArrayList
        Dim headers As New ArrayList
        Try
            headers.Add("Clinic Name")
            headers.Add("State WIC ID")
            headers.Add("Household ID")
            headers.Add("Household Size")
            headers.Add("Address")
            headers.Add("City")
            headers.Add("Zip Code")
            headers.Add("County")
            headers.Add("Annual Income Amount")
            headers.Add("Date of Birth")
            headers.Add("Gender")
            headers.Add("Medical Assistance Flag")
            headers.Add("Certification Start Date")
            headers.Add("Issue Date")
            headers.Add("Staff ID")
            headers.Add("Void Flag")
            headers.Add("Void Date")
        Catch ex As Exception
            Throw ex
        End Try
        Return headers
    End Function
    ''' <summary>
    ''' Lists each column from A to S exactly once, with C placed after E. Every entry has the same
    ''' format code, so the list covers all 19 columns whatever its order.
    ''' </summary>
    Public Shared Function LoadVoucherAuditColumnFormat() As ArrayList
        Dim cFormat As New ArrayList
        Try
            cFormat.Add("A:A,@")
            cFormat.Add("B:B,@")
            cFormat.Add("D:D,@")
            cFormat.Add("E:E,@")
            cFormat.Add("C:C,@")
            cFormat.Add("F:F,@")
            cFormat.Add("G:G,@")
            cFormat.Add("H:H,@")
            cFormat.Add("I:I,@")
            cFormat.Add("J:J,@")
            cFormat.Add("K:K,@")
            cFormat.Add("L:L,@")
            cFormat.Add("M:M,@")
            cFormat.Add("N:N,@")
            cFormat.Add("O:O,@")
            cFormat.Add("P:P,@")
            cFormat.Add("Q:Q,@")
            cFormat.Add("R:R,@")
            cFormat.Add("S:S,@")
        Catch ex As Exception
            Throw ex
        End Try
        Return cFormat
    End Function
    ''' <summary>
    ''' Returns entries identical to LoadVoucherAuditColumnFormat: the same ranges from A to S, in
    ''' the same order, all with "@".
    ''' </summary>
    Public Shared Function LoadVoucherAuditParticipantsColumnFormat() As ArrayList
        Dim cFormat As New ArrayList
        Try
            cFormat.Add("A:A,@")
            cFormat.Add("B:B,@")
            cFormat.Add("D:D,@")
            cFormat.Add("E:E,@")
            cFormat.Add("C:C,@")
            cFormat.Add("F:F,@")
            cFormat.Add("G:G,@")
            cFormat.Add("H:H,@")
            cFormat.Add("I:I,@")
            cFormat.Add("J:J,@")
            cFormat.Add("K:K,@")
            cFormat.Add("L:L,@")
            cFormat.Add("M:M,@")
            cFormat.Add("N:N,@")
            cFormat.Add("O:O,@")
            cFormat.Add("P:P,@")
            cFormat.Add("Q:Q,@")
            cFormat.Add("R:R,@")
            cFormat.Add("S:S,@")
        Catch ex As Exception
            Throw ex
        End Try
        Return cFormat
    End Function

#End Region


End Class
