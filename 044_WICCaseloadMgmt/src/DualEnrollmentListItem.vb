' Holds one row that shows two enrollment records side by side. The paired participant fields come
' from EnrollmentReportItemBase, and this class adds a print CYM value and a certification start
' date for each side. The constructor runs InitObject, which attaches the field mappings and
' resets the added fields. DualEnrollmentListItems returns its stored elements typed as this
' class.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Data
Imports WIC.CaseloadMgmt.Mapping

Public Class DualEnrollmentListItem

    Inherits EnrollmentReportItemBase

#Region " Member Variables "

    Dim mDualEnrollPrintCYM As Integer
    Dim mCertStartDate1 As DateTime
    Dim mCertStartDate2 As DateTime

#End Region
    
#Region " Public Properties "

    Public Property CertStartDate1() As DateTime
        Get
            Return mCertStartDate1
        End Get
        Set(ByVal Value As DateTime)
            mCertStartDate1 = Value
        End Set
    End Property

    Public Property DualEnrollPrintCYM() As Integer
        Get
            Return mDualEnrollPrintCYM
        End Get
        Set(ByVal Value As Integer)
            mDualEnrollPrintCYM = Value
        End Set
    End Property

    Public Property CertStartDate2() As DateTime
        Get
            Return mCertStartDate2
        End Get
        Set(ByVal Value As DateTime)
            mCertStartDate2 = Value
        End Set
    End Property
#End Region
    
#Region " Construction / Destruction "

    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Methods "

    Protected Overloads Overrides Sub InitObject()
        'Set the mapping
        MyBase.FieldMappings = DualEnrollmentListItemMapping.GetMappings()
        ' FieldValues is loaded from the mappings assigned just above, so that assignment has to
        ' come first.
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        'Need to update these as needed when there are changes to the class
        mDualEnrollPrintCYM = 0
        ' Assigning Nothing to a DateTime gives DateTime.MinValue, not a null, so an unset start
        ' date reads as that value.
        mCertStartDate1 = Nothing
        mCertStartDate2 = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class DualEnrollmentListItems
    Inherits BusinessObjectCollection


#Region " Construction / Destruction "

    Public Sub New()

    End Sub

#End Region

#Region " Public Properties "
    Public Shadows ReadOnly Property Item(ByVal index As Integer) As DualEnrollmentListItem
        Get
            ' DirectCast throws InvalidCastException if the stored element is not a
            ' DualEnrollmentListItem. Because Item is Shadows rather than Overrides, code that
            ' holds the collection as a BusinessObjectCollection still gets the untyped base Item.
            Return DirectCast(MyBase.Item(index), DualEnrollmentListItem)
        End Get
    End Property
#End Region

#Region " Methods "

#End Region

End Class
