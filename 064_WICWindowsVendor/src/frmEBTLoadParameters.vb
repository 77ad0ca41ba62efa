' A dialog that reads saved EBT redemption parameter sets from Parameters.xml in the startup
' folder, shows their names, and lets the user delete entries or pick one. Deletions change only
' the in-memory list until Load or Cancel is clicked; both then call UpdateParametersFile to write
' the list back. The list box and the parameters list are kept in the same order, so one index
' addresses both. After an OK result, the chosen entry is read through SelectedParameter.
Imports System.IO

Public Class frmEBTLoadParameters
#Region "Constructors"
    Public Sub New(ByVal FormIcon As System.Drawing.Icon)
        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Icon = If(FormIcon IsNot Nothing, CType(FormIcon.Clone(), System.Drawing.Icon), Nothing)
        parameters = New List(Of EBTRedemptionParameter)
        ' The serializer is built from the list's type and kept in a field, so
        ' UpdateParametersFile can reuse it to write the list back.
        xs = New System.Xml.Serialization.XmlSerializer(parameters.GetType())
        Dim fs As New StreamReader(Application.StartupPath & "\Parameters.xml")
        parameters = CType(xs.Deserialize(fs), List(Of EBTRedemptionParameter))
        fs.Close()
        ' Names are added in list order, so list box item i matches parameters(i); delete and load
        ' depend on this pairing.
        For Each obj As EBTRedemptionParameter In parameters
            Me.lstSavedParameters.Items.Add(obj.Name)
        Next
        Me.lstSavedParameters.SelectedIndex = 0
    End Sub

#End Region

#Region "Private Variables"
    Private mSelectedParameter As EBTRedemptionParameter
    Private parameters As List(Of EBTRedemptionParameter)
    Private xs As System.Xml.Serialization.XmlSerializer
    ''' <summary>
    ''' Set by a delete; the file is touched only when this is True.
    ''' </summary>
    Private parameterDeleted As Boolean = False
#End Region

#Region "Public Properties"
    Public ReadOnly Property SelectedParameter() As EBTRedemptionParameter
        Get
            Return mSelectedParameter
        End Get
    End Property
#End Region

#Region "Private Methods"
    Private Sub UpdateParametersFile()
        If parameterDeleted Then
            ' When the last entry has been deleted, the file is removed instead of being saved as
            ' an empty list.
            If parameters.Count = 0 Then
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(Application.StartupPath & "\Parameters.xml")
            Else
                Dim fs As New StreamWriter(Application.StartupPath & "\Parameters.xml")
                xs.Serialize(fs, parameters)
                fs.Close()
            End If
        End If
    End Sub
#End Region

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If parameters.Count > 0 Then
                Dim indexToDelete As Integer = lstSavedParameters.SelectedIndex
                parameters.RemoveAt(indexToDelete)
                lstSavedParameters.Items.RemoveAt(indexToDelete)
                If parameters.Count > 0 Then
                    ' With three entries, deleting index 2 leaves two, so the index equals Count
                    ' and the selection moves to 1. Deleting index 0 keeps 0 selected, which is
                    ' now the next entry.
                    If indexToDelete = Me.parameters.Count Then
                        indexToDelete -= 1
                    End If
                    lstSavedParameters.SelectedIndex = indexToDelete
                End If
                parameterDeleted = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Try
            ' Pending deletions are saved before the selection is read. With no entries left,
            ' SelectedParameter is Nothing but the result is still OK.
            UpdateParametersFile()
            If parameters.Count = 0 Then
                mSelectedParameter = Nothing
                MsgBox("There are no parameters to load.", MsgBoxStyle.Exclamation, "No Parameters")
            Else
                mSelectedParameter = parameters(lstSavedParameters.SelectedIndex)
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Cancel still saves any deletions made in this dialog.
            UpdateParametersFile()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmEBTLoadParameters_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "51000")
    End Sub
End Class
