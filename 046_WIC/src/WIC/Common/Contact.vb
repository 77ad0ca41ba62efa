' Represents one contact person in the BPDS business-object layer, with name parts, phone and
' email fields, store counts, birth date and audit fields. The Salutation and Suffix setters map
' each accepted spelling onto one stored form and store an empty string for anything else.
' FullName joins the non-empty name parts in a fixed order. InitObject attaches the ContactMapping
' field mappings, loads FieldValues from them and resets the backing fields.
Imports DRALENIA.BPDS
Imports WIC.Common.Mapping

Namespace WIC.Common
    Public Class Contact
        Inherits BusinessObject

        Private mContactID As Integer
        Private mSalutation As String
        Private mFirstName As String
        Private mMiddleInitial As String
        Private mLastName As String
        Private mSuffix As String
        Private mTelephone As String
        Private mExtension As String
        Private mCellNumber As String
        Private mFaxNumber As String
        Private mSSN As String
        Private mEmailAddress1 As String
        Private mEmailAddress2 As String
        Private mWICStores As Integer
        Private mNonWICStores As Integer
        Private mDateOfBirth As Date
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date

        Public Property ContactID() As Integer
            Get
                Return mContactID
            End Get
            Set(ByVal Value As Integer)
                mContactID = Value
            End Set
        End Property


        Public Property Salutation() As String
            Get
                Return mSalutation
            End Get
            Set(ByVal Value As String)
                'MR.|MRS.|MS.|DR.
                Dim str As String = String.Empty
                ' Only the listed spellings match. "MR" and "MR." both store "MR.", while "SIR" or
                ' Nothing store an empty string.
                Select Case Value
                    Case "MR", "MR."
                        str = "MR."
                    Case "MRS", "MRS."
                        str = "MRS."
                    Case "MS", "MS."
                        str = "MS."
                    Case "DR", "DR."
                        str = "DR."
                End Select
                mSalutation = str
            End Set
        End Property


        Public Property FirstName() As String
            Get
                Return mFirstName
            End Get
            Set(ByVal Value As String)
                mFirstName = Value
            End Set
        End Property


        Public Property MiddleInitial() As String
            Get
                Return mMiddleInitial
            End Get
            Set(ByVal Value As String)
                mMiddleInitial = Value
            End Set
        End Property

        Public Property LastName() As String
            Get
                Return mLastName
            End Get
            Set(ByVal Value As String)
                mLastName = Value
            End Set
        End Property


        Public Property Suffix() As String
            Get
                Return mSuffix
            End Get
            Set(ByVal Value As String)
                Dim str As String = String.Empty
                ' Spellings map as listed, so "JR." is stored as "JR", "SR" as "SR." and "PHD." as
                ' "PHD". Any other value, including Nothing, stores an empty string.
                Select Case Value
                    Case "JR", "JR."
                        str = "JR"
                    Case "SR", "SR."
                        str = "SR."
                    Case "II"
                        str = "II"
                    Case "III"
                        str = "III"
                    Case "IV"
                        str = "IV"
                    Case "V"
                        str = "V"
                    Case "PHD", "PHD."
                        str = "PHD"
                End Select
                mSuffix = str
            End Set
        End Property


        Public Property Telephone() As String
            Get
                Return mTelephone
            End Get
            Set(ByVal Value As String)
                mTelephone = Value
            End Set
        End Property

        Public Property Extension() As String
            Get
                Return mExtension
            End Get
            Set(ByVal Value As String)
                mExtension = Value
            End Set
        End Property

        Public Property CellNumber() As String
            Get
                Return mCellNumber
            End Get
            Set(ByVal Value As String)
                mCellNumber = Value
            End Set
        End Property


        Public Property FaxNumber() As String
            Get
                Return mFaxNumber
            End Get
            Set(ByVal Value As String)
                mFaxNumber = Value
            End Set
        End Property


        Public Property SSN() As String
            Get
                Return mSSN
            End Get
            Set(ByVal Value As String)
                mSSN = Value
            End Set
        End Property


        Public Property EmailAddress1() As String
            Get
                Return mEmailAddress1
            End Get
            Set(ByVal Value As String)
                mEmailAddress1 = Value
            End Set
        End Property


        Public Property EmailAddress2() As String
            Get
                Return mEmailAddress2
            End Get
            Set(ByVal Value As String)
                mEmailAddress2 = Value
            End Set
        End Property

        Public Property WICStores As Integer
            Get
                Return mWICStores
            End Get
            Set(value As Integer)
                mWICStores = value
            End Set
        End Property

        Public Property NonWICStores As Integer
            Get
                Return mNonWICStores
            End Get
            Set(value As Integer)
                mNonWICStores = value
            End Set
        End Property


        Public Property DateOfBirth() As Date
            Get
                Return mDateOfBirth
            End Get
            Set(ByVal Value As Date)
                mDateOfBirth = Value
            End Set
        End Property


        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get
            Set(ByVal Value As String)
                mCreateUserId = Value
            End Set
        End Property


        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
            End Set
        End Property


        Public Property ModifyUserId() As String
            Get
                Return mModifyUserId
            End Get
            Set(ByVal Value As String)
                mModifyUserId = Value
            End Set
        End Property


        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
            End Set
        End Property

        Protected Overrides Sub InitObject()
            ' FieldMappings is assigned before Load because Load reads it back through
            ' Me.FieldMappings.
            MyBase.FieldMappings = ContactMapping.GetMappings

            MyBase.FieldValues.Load(Me.FieldMappings)

            ' Assigning Nothing sets the Integer id to 0 and the Date fields to Date.MinValue. The
            ' strings start empty, which lets FullName read their Length.
            mContactID = Nothing
            mSalutation = ""
            mFirstName = ""
            mMiddleInitial = ""
            mLastName = ""
            mSuffix = ""
            mTelephone = ""
            mExtension = ""
            mCellNumber = ""
            mFaxNumber = ""
            mSSN = ""
            mEmailAddress1 = ""
            mEmailAddress2 = ""
            mCreateUserId = ""
            mCreateDate = Nothing
            mModifyUserId = ""
            mModifyDate = Nothing

        End Sub

        ''' <summary>
        ''' No validation happens here, so any combination of values passes.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

        ''' <summary>
        ''' Each non-empty part is followed by a space, and the final Trim drops the last one. For
        ''' example, salutation "DR", first name "A", an empty middle initial, last name "B" and no
        ''' suffix give "DR. A B".
        ''' </summary>
        Public Function FullName() As String
            Dim output As String = String.Empty

            If mSalutation.Length > 0 Then
                output = mSalutation & " "
            End If

            ' Len returns 0 for Nothing, so unset first, middle or last names are skipped.
            ' Salutation and Suffix are read through Length instead, and depend on their setters
            ' and InitObject storing only strings.
            If Len(mFirstName) > 0 Then
                output = output & mFirstName & " "
            End If


            If Len(mMiddleInitial) > 0 Then
                output = output & mMiddleInitial & " "
            End If

            If Len(mLastName) > 0 Then
                output = output & mLastName & " "
            End If

            If mSuffix.Length > 0 Then
                ' No trailing space is added after the suffix because it is always the last part.
                output = output & mSuffix
            End If

            Return output.Trim


        End Function

    End Class

End Namespace
