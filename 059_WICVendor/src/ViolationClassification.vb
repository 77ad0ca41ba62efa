' Maintains violation classification rows with hand-built SQL run through
' DBHelper.ExecuteNonQuery. A caller either deletes one classification by its key, or fills the
' dsViolationClassification dataset and calls SaveViolationClassification. That method walks the
' rows and issues an INSERT, UPDATE or DELETE for each row according to its Flag. Text values have
' their single quotes doubled so they stay inside their quoted literals, and numeric columns are
' appended as their ToString text.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.Mapping
Imports WIC.LocalCache
Imports WIC.Common

Public Class ViolationClassification
    Inherits BusinessManagerBase


    Private ds As dsViolationClassification
    Private mUserID As String

    Public Property DataSet() As dsViolationClassification
        Get
            Return ds
        End Get
        Set(ByVal Value As dsViolationClassification)
            ds = Value
        End Set
    End Property

    Public Sub New(ByVal ViolationClassificationDataSet As dsViolationClassification)

        ds = ViolationClassificationDataSet
    End Sub

    'to initialize object
    Public Sub New()
    End Sub

    Public Sub DeleteViolationClassification(ByVal vViolationClassificationId As String)

        Try

            Dim query As String
            ' This removes every row whose ViolationClassification equals the given code.
            query = "DELETE" & vbCrLf & _
                    "FROM   dbo.ViolationClassification" & vbCrLf & _
                    "WHERE  ViolationClassification = '" & Replace(vViolationClassificationId, "'", "''") & "'"

            DBHelper.ExecuteNonQuery(query.ToString())

        Catch ex As Exception

            ' Throw without an argument rethrows the same exception with its original stack trace.
            Throw
        End Try

    End Sub

    Public Sub SaveViolationClassification()

        Try
            ' The current user goes into CreateUserID on insert and into ModifyUserID on update.
            mUserID = DBHelper.User
            ' A user name made only of spaces becomes empty, while a non-blank name is kept
            ' untrimmed.
            If mUserID.Trim().Length = 0 Then mUserID = String.Empty

            ' Rows are sent one statement at a time in table order. An exception from any
            ' statement ends the loop and is rethrown, so later rows are not sent.
            For Each dr As dsViolationClassification.dtViolationClassificationRow In ds.dtViolationClassification.Rows
                Dim query As String
                ' Flag "I" inserts, "U" updates and "D" deletes; any other value, including an
                ' empty flag, leaves the row unsent.
                If dr.Flag = "I" Then
                    ' A new row gets GetDate() as its create time, and its modify user and modify
                    ' time are set to NULL.
                    query = "INSERT INTO dbo.ViolationClassification" & vbCrLf & _
                            "            (ViolationClassification, Description, FirstOccurrenceFineAmount, FirstOccurrenceDisqLength," & vbCrLf & _
                            "             SubsequentPeriod, SecondOccurrenceFineAmount, SecondOccurrenceDisqLength," & vbCrLf & _
                            "             ThirdOccurrenceFineAmount, ThirdOccurrenceDisqLength, CreateUserID," & vbCrLf & _
                            "             CreateDtTm, ModifyUserID, ModifyDtTm)" & vbCrLf & _
                            "     VALUES ('" & dr.violationClassification.Replace("'", "''") & "'," & vbCrLf & _
                            "             '" & dr.Description.Replace("'", "''") & "'," & vbCrLf & _
                            "             " & dr.FirstOccuranceFineAmount.ToString() & "," & vbCrLf & _
                            "             " & dr.FirstOccuranceDisqLength.ToString() & "," & vbCrLf & _
                            "             " & dr.SubsequentPeriod.ToString() & "," & vbCrLf & _
                            "             " & dr.SecondOccuranceFineAmount.ToString() & "," & vbCrLf & _
                            "             " & dr.SecondOccuranceDisqLength.ToString() & "," & vbCrLf & _
                            "             " & dr.ThirdOccuranceFineAmount.ToString() & "," & vbCrLf & _
                            "             " & dr.ThirdOccuranceDisqLength.ToString() & "," & vbCrLf & _
                            "             '" & mUserID.Replace("'", "''") & "'," & vbCrLf & _
                            "             GetDate()," & vbCrLf & _
                            "             NULL," & vbCrLf & _
                            "             NULL)"

                    DBHelper.ExecuteNonQuery(query.ToString())

                ElseIf dr.Flag = "U" Then
                    ' The classification code is the key in the WHERE clause, so this update never
                    ' changes it.
                    query = "UPDATE dbo.ViolationClassification" & vbCrLf & _
                            "SET    Description                = '" & dr.Description.Replace("'", "''") & "'," & vbCrLf & _
                            "       FirstOccurrenceFineAmount  = " & dr.FirstOccuranceFineAmount.ToString() & "," & vbCrLf & _
                            "       FirstOccurrenceDisqLength  = " & dr.FirstOccuranceDisqLength.ToString() & "," & vbCrLf & _
                            "       SubsequentPeriod           = " & dr.SubsequentPeriod.ToString() & "," & vbCrLf & _
                            "       SecondOccurrenceFineAmount = " & dr.SecondOccuranceFineAmount.ToString() & "," & vbCrLf & _
                            "       SecondOccurrenceDisqLength = " & dr.SecondOccuranceDisqLength.ToString() & "," & vbCrLf & _
                            "       ThirdOccurrenceFineAmount  = " & dr.ThirdOccuranceFineAmount.ToString() & "," & vbCrLf & _
                            "       ThirdOccurrenceDisqLength  = " & dr.ThirdOccuranceDisqLength.ToString() & "," & vbCrLf & _
                            "       ModifyUserID               = '" & mUserID.Replace("'", "''") & "'," & vbCrLf & _
                            "       ModifyDtTm                 = GetDate()" & vbCrLf & _
                            "WHERE  ViolationClassification = '" & dr.violationClassification.Replace("'", "''") & "'"

                    DBHelper.ExecuteNonQuery(query.ToString())

                ElseIf dr.Flag = "D" Then
                    ' This removes every row whose code equals this row's classification, the same
                    ' statement that DeleteViolationClassification builds.
                    query = "DELETE" & vbCrLf & _
                            "FROM   dbo.ViolationClassification" & vbCrLf & _
                            "WHERE  ViolationClassification = '" & dr.violationClassification.Replace("'", "''") & "'"


                    DBHelper.ExecuteNonQuery(query.ToString())
                End If
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub
End Class
