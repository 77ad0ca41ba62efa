Namespace WIC.Common
	''' <summary>
	''' This class helps to load data from lookup tables etc in webbased or windows based list-controls.
	''' Based on the <seealso cref="System.Web.UI.WebControls.ListControl"/> 
	''' </summary>
	Public MustInherit Class ListProvider
		Inherits WIC.Common.BusinessManagerBase
		Public MustOverride Function Source() As System.Collections.ICollection
		Public MustOverride Function ValueField() As String
		Public MustOverride Function TextField() As String

		''' <summary>
		''' Specialised for <seealso cref="System.Web.UI.WebControls.ListControl"/> in web based .Net applications. this function fills the ddl control with data
		''' including and setting the TextField and DataValueField from the <seealso cref="ListProvider.ValueField"/> === <seealso cref="ListProvider.TextField"/> 
		''' records in the <seealso cref="ListProvider.Source"/>. It also sets a DataSource.
		''' </summary>
		Public Overridable Overloads Sub Fill(ByRef ddl As Global.System.Web.UI.WebControls.ListControl)
			' Field names are set before DataBind because binding reads them.
			ddl.DataSource = Source()
			ddl.DataTextField = TextField()
			ddl.DataValueField = ValueField()
			ddl.DataBind()

		End Sub

		''' <summary>
		''' Same as above but specialised for <seealso cref="System.Windows.Forms.ComboBox"/> in windows based controls
		''' </summary>
		Public Overridable Overloads Sub Fill(ByRef ddl As System.Windows.Forms.ComboBox)
			' Members are set before DataSource so the list binds with them already in place.
			ddl.DisplayMember = TextField()
			ddl.ValueMember = ValueField()
			ddl.DataSource = Source()
		End Sub

		''' <summary>
		''' Returns the text of a specified value, by looking at the lookupTable.
		''' Value is the integer and text is the string.
		''' </summary>
		''' <param name="value">has to be an integer</param>
		Public Function GetText(ByVal value As Integer) As String
			' Source must return a DataView here. The RowFilter stays on the returned view after
			' this call.
			Dim rv As DataView = Source()
			rv.RowFilter = ValueField() & " =  " & value
			If rv.Count > 0 Then
				Return rv.Item(0).Item(TextField)
			End If
			' The literal "NotFound" is returned, not Nothing, when no row matches.
			Return "NotFound"
		End Function


		Public Sub SelectValue(ByRef ddlItems As System.Web.UI.WebControls.ListItemCollection, ByVal Value As Integer)
			Dim li As Global.System.Web.UI.WebControls.ListItem
			' Items already selected stay selected; only the match is added.
			li = ddlItems.FindByValue(Value.ToString)
			If Not li Is Nothing Then
				li.Selected = True
			End If
		End Sub

		Public Sub SelectValue(ByRef ddlItems As System.Web.UI.WebControls.ListItemCollection, ByVal Value As String)
			Dim li As Global.System.Web.UI.WebControls.ListItem
			li = ddlItems.FindByValue(Value.ToString)
			If Not li Is Nothing Then
				li.Selected = True
			End If
		End Sub

		Public Sub SelectValue(ByRef ddlItems As System.Windows.Forms.ComboBox, ByVal Value As Integer)
			' Reset first so an earlier selection does not remain when Value has no match.
			ddlItems.SelectedIndex = -1
			ddlItems.SelectedValue = Value
		End Sub

		Public Sub SelectValue(ByRef ddlItems As System.Windows.Forms.ComboBox, ByVal Value As String)
			ddlItems.SelectedIndex = -1
			ddlItems.SelectedValue = Value
		End Sub

	End Class
End Namespace
