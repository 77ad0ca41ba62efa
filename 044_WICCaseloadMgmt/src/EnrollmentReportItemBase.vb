' Holds the data shared by report rows that compare two participant records side by side. Every
' field ending in 1 describes the first record, and its counterpart ending in 2 describes the
' second, covering identity, agency and site, certification, birth, weight, name and address data.
' The properties are plain get/set pairs with no checks, and InitObject gives every field a known
' empty value. DualEnrollmentListItem and DualParticipationCasesListItem derive from this class
' and add their own per-side fields on top of these.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Data
Imports WIC.CaseloadMgmt.Mapping

''' <summary>
''' Enrollment Report Item Base class.
''' </summary>
Public Class EnrollmentReportItemBase
    Inherits BusinessObject

#Region " Member Variables "
    ''' <summary>
    ''' These are the first record's fields. Only this side has an agency name: AgencyName1 has no
    ''' counterpart ending in 2.
    ''' </summary>
    Private mAgencyId1 As String
    Private mAgencyName1 As String
    Private mServiceSiteId1 As String
    Private mWicStatus1 As String
    Private mStateWicId1 As String
    ''' <summary>
    ''' Dates are DateTime values, which cannot be Nothing, so an unset date reads as
    ''' DateTime.MinValue.
    ''' </summary>
    Private mCertEffectiveDate1 As DateTime
    Private mGender1 As String
    Private mDateOfBirth1 As DateTime
    Private mLivFoster1 As String
    ''' <summary>
    ''' Weight is held as two whole numbers. For example, 7 pounds 4 ounces is stored as
    ''' WeightPounds1 = 7 and WeightOunces1 = 4. Nothing here combines the two or carries 16 or more
    ''' ounces over into pounds.
    ''' </summary>
    Private mWeightPounds1 As Integer
    Private mWeightOunces1 As Integer
    Private mLastName1 As String
    Private mFirstName1 As String
    Private mMiddleInitial1 As String
    Private mAuthLastName1 As String
    Private mAuthFirstName1 As String
    Private mAuthMiddleInitial1 As String
    Private mAddress1 As String
    Private mCity1 As String
    ''' <summary>
    ''' The second record's fields match the first side's in type. They lack only the agency name,
    ''' and their order differs slightly: Gender2 comes before StateWicId2.
    ''' </summary>
    Private mAgencyId2 As String
    Private mServiceSiteId2 As String
    Private mWicStatus2 As String
    Private mGender2 As String
    Private mStateWicId2 As String
    Private mCertEffectiveDate2 As DateTime
    Private mDateOfBirth2 As DateTime
    Private mLivFoster2 As String
    Private mWeightPounds2 As Integer
    Private mWeightOunces2 As Integer
    Private mLastName2 As String
    Private mFirstName2 As String
    Private mMiddleInitial2 As String
    Private mAuthLastName2 As String
    Private mAuthFirstName2 As String
    ''' <summary>
    ''' This field is spelled AuthMidInitial2, while its first-side counterpart is
    ''' AuthMiddleInitial1. Code that addresses the pair by name, such as mappings or column
    ''' bindings, must use both spellings.
    ''' </summary>
    Private mAuthMidInitial2 As String
    Private mAddress2 As String
    Private mCity2 As String

#End Region

    ''' <summary>
    ''' Every property below reads and writes its field directly. Setters accept any value,
    ''' including Nothing for strings and negative numbers for weights, and record no change flag.
    ''' </summary>
    Public Property AgencyId1() As String
        Get
            Return mAgencyId1
        End Get
        Set(ByVal value As String)
            mAgencyId1 = value
        End Set
    End Property

    Public Property AgencyName1() As String
        Get
            Return mAgencyName1
        End Get
        Set(ByVal value As String)
            mAgencyName1 = value
        End Set
    End Property

    Public Property ServiceSiteId1() As String
        Get
            Return mServiceSiteId1
        End Get
        Set(ByVal value As String)
            mServiceSiteId1 = value
        End Set
    End Property

    ''' <summary>
    ''' The state WIC id is held as a string, so leading zeros survive. Nothing here checks its
    ''' length or format.
    ''' </summary>
    Public Property StateWicId1() As String
        Get
            Return mStateWicId1
        End Get
        Set(ByVal value As String)
            mStateWicId1 = value
        End Set
    End Property

    Public Property WicStatus1() As String
        Get
            Return mWicStatus1
        End Get
        Set(ByVal value As String)
            mWicStatus1 = value
        End Set
    End Property

    Public Property CertEffectiveDate1() As DateTime
        Get
            Return mCertEffectiveDate1
        End Get
        Set(ByVal value As DateTime)
            mCertEffectiveDate1 = value
        End Set
    End Property

    Public Property Gender1() As String
        Get
            Return mGender1
        End Get
        Set(ByVal value As String)
            mGender1 = value
        End Set
    End Property

    Public Property DateOfBirth1() As DateTime
        Get
            Return mDateOfBirth1
        End Get
        Set(ByVal value As DateTime)
            mDateOfBirth1 = value
        End Set
    End Property

    Public Property LivFoster1() As String
        Get
            Return mLivFoster1
        End Get
        Set(ByVal value As String)
            mLivFoster1 = value
        End Set
    End Property

    ''' <summary>
    ''' Pounds and ounces are set independently. A caller that changes one must keep the other
    ''' consistent itself.
    ''' </summary>
    Public Property WeightPounds1() As Integer
        Get
            Return mWeightPounds1
        End Get
        Set(ByVal value As Integer)
            mWeightPounds1 = value
        End Set
    End Property

    Public Property WeightOunces1() As Integer
        Get
            Return mWeightOunces1
        End Get
        Set(ByVal value As Integer)
            mWeightOunces1 = value
        End Set
    End Property

    ''' <summary>
    ''' The participant's name parts are stored separately. Nothing here joins them, trims them or
    ''' checks them for blanks.
    ''' </summary>
    Public Property LastName1() As String
        Get
            Return mLastName1
        End Get
        Set(ByVal value As String)
            mLastName1 = value
        End Set
    End Property

    Public Property FirstName1() As String
        Get
            Return mFirstName1
        End Get
        Set(ByVal value As String)
            mFirstName1 = value
        End Set
    End Property

    Public Property MiddleInitial1() As String
        Get
            Return mMiddleInitial1
        End Get
        Set(ByVal value As String)
            mMiddleInitial1 = value
        End Set
    End Property

    ''' <summary>
    ''' The Auth name fields are a second name on the same side, held independently of LastName1,
    ''' FirstName1 and MiddleInitial1.
    ''' </summary>
    Public Property AuthLastName1() As String
        Get
            Return mAuthLastName1
        End Get
        Set(ByVal value As String)
            mAuthLastName1 = value
        End Set
    End Property

    Public Property AuthFirstName1() As String
        Get
            Return mAuthFirstName1
        End Get
        Set(ByVal value As String)
            mAuthFirstName1 = value
        End Set
    End Property

    Public Property AuthMiddleInitial1() As String
        Get
            Return mAuthMiddleInitial1
        End Get
        Set(ByVal value As String)
            mAuthMiddleInitial1 = value
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return mAddress1
        End Get
        Set(ByVal value As String)
            mAddress1 = value
        End Set
    End Property

    Public Property City1() As String
        Get
            Return mCity1
        End Get
        Set(ByVal value As String)
            mCity1 = value
        End Set
    End Property

    Public Property AgencyId2() As String
        Get
            Return mAgencyId2
        End Get
        Set(ByVal value As String)
            mAgencyId2 = value
        End Set
    End Property

    Public Property ServiceSiteId2() As String
        Get
            Return mServiceSiteId2
        End Get
        Set(ByVal value As String)
            mServiceSiteId2 = value
        End Set
    End Property

    Public Property StateWicId2() As String
        Get
            Return mStateWicId2
        End Get
        Set(ByVal value As String)
            mStateWicId2 = value
        End Set
    End Property

    Public Property WicStatus2() As String
        Get
            Return mWicStatus2
        End Get
        Set(ByVal value As String)
            mWicStatus2 = value
        End Set
    End Property

    Public Property CertEffectiveDate2() As DateTime
        Get
            Return mCertEffectiveDate2
        End Get
        Set(ByVal value As DateTime)
            mCertEffectiveDate2 = value
        End Set
    End Property

    Public Property Gender2() As String
        Get
            Return mGender2
        End Get
        Set(ByVal value As String)
            mGender2 = value
        End Set
    End Property

    Public Property DateOfBirth2() As DateTime
        Get
            Return mDateOfBirth2
        End Get
        Set(ByVal value As DateTime)
            mDateOfBirth2 = value
        End Set
    End Property

    Public Property LivFoster2() As String
        Get
            Return mLivFoster2
        End Get
        Set(ByVal value As String)
            mLivFoster2 = value
        End Set
    End Property

    Public Property WeightPounds2() As Integer
        Get
            Return mWeightPounds2
        End Get
        Set(ByVal value As Integer)
            mWeightPounds2 = value
        End Set
    End Property

    Public Property WeightOunces2() As Integer
        Get
            Return mWeightOunces2
        End Get
        Set(ByVal value As Integer)
            mWeightOunces2 = value
        End Set
    End Property

    Public Property LastName2() As String
        Get
            Return mLastName2
        End Get
        Set(ByVal value As String)
            mLastName2 = value
        End Set
    End Property

    Public Property FirstName2() As String
        Get
            Return mFirstName2
        End Get
        Set(ByVal value As String)
            mFirstName2 = value
        End Set
    End Property

    Public Property MiddleInitial2() As String
        Get
            Return mMiddleInitial2
        End Get
        Set(ByVal value As String)
            mMiddleInitial2 = value
        End Set
    End Property

    Public Property AuthLastName2() As String
        Get
            Return mAuthLastName2
        End Get
        Set(ByVal value As String)
            mAuthLastName2 = value
        End Set
    End Property

    Public Property AuthFirstName2() As String
        Get
            Return mAuthFirstName2
        End Get
        Set(ByVal value As String)
            mAuthFirstName2 = value
        End Set
    End Property

    Public Property AuthMidInitial2() As String
        Get
            Return mAuthMidInitial2
        End Get
        Set(ByVal value As String)
            mAuthMidInitial2 = value
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return mAddress2
        End Get
        Set(ByVal value As String)
            mAddress2 = value
        End Set
    End Property

    Public Property City2() As String
        Get
            Return mCity2
        End Get
        Set(ByVal value As String)
            mCity2 = value
        End Set
    End Property

    ''' <summary>
    ''' Resets each of the 37 fields: strings to String.Empty, weights to 0 and dates to Nothing.
    ''' Keeping strings empty rather than Nothing lets report code concatenate or compare them
    ''' without null checks.
    ''' </summary>
    Protected Overrides Sub InitObject()
        'Need to update these as needed when there are changes to the class
        mAgencyId1 = String.Empty
        mAgencyName1 = String.Empty
        mServiceSiteId1 = String.Empty
        mWicStatus1 = String.Empty
        mStateWicId1 = String.Empty
        ' Nothing assigned to a DateTime yields its default, DateTime.MinValue, so code testing
        ' for an unset date must compare against that value.
        mCertEffectiveDate1 = Nothing
        mGender1 = String.Empty
        mDateOfBirth1 = Nothing
        mLivFoster1 = String.Empty
        ' A reset weight of 0 and 0 looks the same as a recorded zero, so these fields alone
        ' cannot show whether a weight was ever set.
        mWeightPounds1 = 0
        mWeightOunces1 = 0
        mLastName1 = String.Empty
        mFirstName1 = String.Empty
        mMiddleInitial1 = String.Empty
        mAuthLastName1 = String.Empty
        mAuthFirstName1 = String.Empty
        mAuthMiddleInitial1 = String.Empty
        mAddress1 = String.Empty
        mCity1 = String.Empty
        ' Second-side fields get the same empty values as the first. A row with only one record
        ' filled therefore shows empty strings, zeros and MinValue dates on the other side.
        mAgencyId2 = String.Empty
        mServiceSiteId2 = String.Empty
        mWicStatus2 = String.Empty
        mGender2 = String.Empty
        mStateWicId2 = String.Empty
        mCertEffectiveDate2 = Nothing
        mDateOfBirth2 = Nothing
        mLivFoster2 = String.Empty
        mWeightPounds2 = 0
        mWeightOunces2 = 0
        mLastName2 = String.Empty
        mFirstName2 = String.Empty
        mMiddleInitial2 = String.Empty
        mAuthLastName2 = String.Empty
        mAuthFirstName2 = String.Empty
        mAuthMidInitial2 = String.Empty
        mAddress2 = String.Empty
        mCity2 = String.Empty
    End Sub

    ''' <summary>
    ''' Verify is empty, so calling it on a row never rejects or changes any value.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub


End Class
