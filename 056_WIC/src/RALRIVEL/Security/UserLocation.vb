' Business object linking a user id to a numeric location, with agency, clinic and checkout-user
' strings alongside. The constructor runs InitObject, which resets the fields and then loads the
' mappings from the imported UserLocationMapping. Verify is empty, so any combination of values
' passes it.
Imports System
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Security.Mapping.UserLocationMapping


Namespace WIC.Security
    Public Class UserLocation
        Inherits BusinessObject

#Region " Class Members "
        ''' <summary>
        ''' InitObject resets every field here except mCheckoutUser, which stays Nothing until it is
        ''' set, while the other three strings start as "".
        ''' </summary>
        Private mUserId, mAgencyId, mClinicId, mCheckoutUser As String
        Private mLocationId As Integer
#End Region


#Region " Properties "
        Public Property CheckoutUser() As String
            Get
                Return mCheckoutUser
            End Get
            Set(ByVal Value As String)
                mCheckoutUser = Value
            End Set
        End Property


        Public Property UserId() As String
            Get
                Return mUserId
            End Get
            Set(ByVal Value As String)
                mUserId = Value
            End Set
        End Property


        Public Property LocationId() As Integer
            Get
                Return mLocationId
            End Get
            Set(ByVal Value As Integer)
                mLocationId = Value
            End Set
        End Property

        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property

        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal Value As String)
                mClinicId = Value
            End Set
        End Property
#End Region

#Region " Constructors "

        Public Sub New()
            Me.InitObject()
        End Sub

#End Region


#Region " Overrides "

        Protected Overrides Sub InitObject()

            mUserId = ""
            ' A location id of 0 is the starting value, before any location is assigned.
            mLocationId = 0
            mAgencyId = ""
            mClinicId = ""

            ' GetMappings resolves to UserLocationMapping through the Imports at the top of the
            ' file.
            FieldMappings = GetMappings()
            FieldValues.Load(FieldMappings)
        End Sub


        Public Overrides Sub Verify()
        End Sub
#End Region
    End Class
End Namespace
