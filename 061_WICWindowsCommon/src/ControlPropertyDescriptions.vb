''' <summary>
''' Holds fixed English description texts for control members as Public Const strings, so code can
''' refer to a text by its constant name instead of repeating the literal. The class has no state
''' and no methods, and callers read the constants through the class name. Const values are
''' compile-time constants, so referencing code gets the literal copied in when it is built, and an
''' edited text reaches other assemblies only after they are rebuilt. Names are grouped under
''' comments by control type. Generic names such as Enabled or SelectedIndex carry no control prefix
''' and speak of "the control", so one text fits every control that has that member.
''' </summary>
Public Class ControlPropertyDescriptions
    ' Common Description tags
    Public Const AutoSize As String = "Gets or sets a value indicating whether the control is automatically resized to display its entire contents."
    ''' <summary>
    ''' CanFocus starts with "Gets a value" rather than "Gets or sets", the wording these texts use
    ''' for a read-only member; keep the verb in step with whether the described member has a
    ''' setter.
    ''' </summary>
    Public Const CanFocus As String = "Gets a value indicating whether the control can receive focus."
    ''' <summary>
    ''' CanRaiseEvents and DrawMode use "Determines" and "Specifies" instead of the Gets/Sets
    ''' pattern, so the wording alone does not say whether the member can be written.
    ''' </summary>
    Public Const CanRaiseEvents As String = "Determines if events can be raised on the control."
    Public Const DrawMode As String = "Specifies how the elements of a control are drawn."
    Public Const DoubleBuffered As String = "Gets or sets a value indicating whether this control should redraw its surface using a secondary buffer to reduce or prevent flicker."
    Public Const DataSource As String = "Gets or sets the data source of the control."
    Public Const Enabled As String = "Gets or sets a value indicating whether the control can respond to user interaction."
    Public Const FlatStyle As String = "Gets or sets the flat style appearance of the control."
    Public Const BackColor As String = "Gets or sets the background color of the control."
    Public Const ForeColor As String = "Gets or sets the foreground color of the control."
    ''' <summary>
    ''' ButtonImageAlign sits in the common group although its text speaks only of a button, while
    ''' its companion ButtonTextAlign sits under the Button heading below.
    ''' </summary>
    Public Const ButtonImageAlign As String = "Gets or sets the alignment of the image on the button control."
    Public Const ResizeRedraw As String = "Gets or sets a value indicating whether the control redraws itself when resized."

    ' Button Specific Tags
    Public Const ButtonTextAlign As String = "Gets or sets the alignment of the text on the button control."

    ' CheckBox Tags
    Public Const CheckboxTextAlign As String = "Gets or sets how text is aligned in a Checkbox control."

    ' Label Tags
    Public Const LabelTextAlign As String = "Gets or sets the alignment of text in the label."

    ' TextBox Tags
    Public Const TextboxTextAlign As String = "Gets or sets how text is aligned in a TextBox control."
    ''' <summary>
    ''' The TextBox prefix also keeps this name clear of ReadOnly, a Visual Basic keyword that would
    ''' otherwise need brackets as an identifier.
    ''' </summary>
    Public Const TextBoxReadOnly As String = "Gets or sets a value indicating whether text in the text box is read-only."
    ''' <summary>
    ''' UseVisualStyleBackColor is under the TextBox heading, but its text names no control type.
    ''' </summary>
    Public Const UseVisualStyleBackColor As String = "Gets or sets a value that determines if the background is drawn using visual styles, if supported."

    ' CalendarCombo Tags
    Public Const SpinButtonIncrementValue As String = "Determines the number of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo.SpinButtonIncrement units applied to the value when pressing the spin buttons."
    ''' <summary>
    ''' MonthScrollChange and YearScrollChange both give a count of units per click of a scroll
    ''' button, and their texts differ only in months versus years.
    ''' </summary>
    Public Const MonthScrollChange As String = "Gets or sets the number of months by which the control is scrolled when the month scroll buttons are clicked by the end user."
    Public Const YearScrollChange As String = "Gets or sets the number of years by which the control is scrolled when the year scroll buttons are clicked by the end user."
    Public Const CalendarControlFormat As String = "Determines the format that is used to display the date when the control is not in edit mode."

    ' ListBox Tags
    Public Const ListBoxSelectionMode As String = "Gets or sets the method in which items are selected in the ListBox."

    ' ComboBox Tags
    Public Const ComboBoxDropDownStyle As String = "Gets or sets a value specifying the style of the combo box."

    ' Button Tags
    Public Const ButtonImage As String = "Gets or sets the image that is displayed on a button control."

    ' Internationalized Tags
    Public Const RightToLeft As String = "Gets or sets a value indicating whether control's elements are aligned to support locales using right-to-left fonts."

    ' TextBox Tags
    Public Const TextBoxAcceptsReturn As String = "Gets or sets a value indicating whether pressing ENTER in a multiline TextBox control creates a new line of text in the control or activates the default button for the form."
    ''' <summary>
    ''' Multiline, ScrollBars and WordWrap all describe behaviour of a multiline text box, and they
    ''' pair with TextBoxAcceptsReturn above.
    ''' </summary>
    Public Const TextBoxMultiline As String = "Gets or sets a value indicating whether this is a multiline TextBox control."
    Public Const TextBoxScrollBars As String = "Gets or sets which scroll bars should appear in a multiline TextBox control."
    Public Const TextBoxWordWrap As String = "Gets or sets a value indicating whether a multi-line TextBox control automatically wraps words to the next line when necessary."

    ' GroupBox Tags
    Public Const GroupBoxTabStop As String = "Gets or sets a value that indicates whether the user can press the TAB key to give the focus to the GroupBox. "

    ' Generics
    Public Const Height As String = "Gets or sets the height of the control."

    ' ListBox Tags
    Public Const ClearSelected As String = "Unselects all items in the control."
    ''' <summary>
    ''' GetSelected and SetSelected describe methods rather than properties, which is why their
    ''' texts open with "Returns" and "Selects" instead of "Gets or sets".
    ''' </summary>
    Public Const GetSelected As String = "Returns a value indicating whether the specified item is selected."
    Public Const SetSelected As String = "Selects or clears the selection for the specified item."
    ''' <summary>
    ''' BeginUpdate and EndUpdate name each other inside their texts, so renaming either method
    ''' means editing both strings.
    ''' </summary>
    Public Const ListBoxBeginUpdate As String = "Maintains performance while items are added to the ListBox one at a time by preventing the control from drawing until the EndUpdate method is called."
    Public Const ListBoxEndUpdate As String = "Resumes painting the ListBox control after painting is suspended by the BeginUpdate method."
    Public Const ListBoxCaretIndex As String = "Gets or sets the value indicating the current item in the ListBox that has focus."
    ''' <summary>
    ''' Sorted is a property and Sort is a method, and neither has a prefix, so both texts apply to
    ''' any list-style control.
    ''' </summary>
    Public Const Sorted As String = "Gets or sets a value indicating whether the items in the control are sorted alphabetically."
    Public Const Sort As String = "Sorts the items alphabetically in the control."
    Public Const ListBoxVerticalScroll As String = "Gets a value indicating whether a vertical scroll bar is displayed in the control."
    Public Const SelectedIndex As String = "Gets or sets the zero-based index of the currently selected item in a control."
    Public Const SelectedItem As String = "Gets or sets the currently selected item in the control."
    Public Const SelectedValue As String = "Gets or sets the currently selected value in the control."
    Public Const GroupMember As String = "Gets or sets the property to group items by for this control."
    ''' <summary>
    ''' VisibleItemCount, like ListBoxVerticalScroll, is worded as read-only.
    ''' </summary>
    Public Const VisibleItemCount As String = "Gets the amount of items that are visible within the controls client area."

    ' DataGridView Tags
    Public Const AllowNavigateOut As String = "Gets or sets a value indicating whether users can move out of the control by pressing the left or right arrow keys."
    Public Const AllowUserToOrderColumns As String = "Gets or sets a value indicating whether manual column repositioning is enabled."
    Public Const AllowUserToResizeColumns As String = "Gets or sets a value indicating whether users can resize columns."
    Public Const AllowUserToResizeRows As String = "Gets or sets a value indicating whether users can resize rows."
    ''' <summary>
    ''' This text and DataGridViewMultiSelect name the fully qualified
    ''' System.Windows.Forms.DataGridView type, while the neighbouring grid texts just say "the
    ''' control".
    ''' </summary>
    Public Const DataGridViewSelectionMode As String = "Gets or sets a value indicating how the cells of the System.Windows.Forms.DataGridView can be selected."
    Public Const DataGridViewEditMode As String = "Gets or sets a value indicating how to begin editing a cell."
    Public Const DataGridViewMultiSelect As String = "Gets or sets a value indicating whether the user is allowed to select more than one cell, row, or column of the System.Windows.Forms.DataGridView at a time."
    Public Const DataGridViewStandardTab As String = "Gets or sets a value indicating whether the TAB key moves the focus to the next control in the tab order rather than moving focus to the next cell in the control."
    Public Const DataGridViewRowHeadersVisible As String = "Gets or sets a value indicating whether the column that contains row headers is displayed."
    ''' <summary>
    ''' The three Suppress texts describe a flag by what it says about reporting of changes, errors
    ''' and added rows; they do not state which Boolean value turns reporting off.
    ''' </summary>
    Public Const SuppressDataChanges As String = "Gets or sets a value indicating if data changes should be reported by the control."
    Public Const SuppressDataErrors As String = "Gets or sets a value indicating if data errors should be reported by the control."
    Public Const SuppressRowsAdded As String = "Gets or sets a value indicating if rows being added should be reported by the control."

    ' BindingSource Tags
    Public Const ShowCellErrors As String = "Gets or sets a value indicating whether to show cell errors."

    ' Form Tags
    Public Const StartPosition As String = "Gets or sets the starting position of the form at run time."
    ''' <summary>
    ''' MaximizeBox and MinimizeBox differ only in the button they name.
    ''' </summary>
    Public Const MaximizeBox As String = "Gets or sets a value indicating whether the Maximize button is displayed in the caption bar of the form."
    Public Const MinimizeBox As String = "Gets or sets a value indicating whether the Minimize button is displayed in the caption bar of the form."

    ' TextBoxBase
    Public Const SelectionStart As String = "Gets or sets the starting point of text selected in the text box."
    ''' <summary>
    ''' The TextBoxBase group has no prefix, so these texts suit any control that derives from the
    ''' text box base, not just TextBox.
    ''' </summary>
    Public Const SelectionLength As String = "Gets or sets the number of characters selected in the text box."
    Public Const MaxLength As String = "Gets or sets the maximum number of characters the user can type or paste into the text box control."
    Public Const TextLength As String = "Gets the length of text in the control."
    Public Const SelectedText As String = "Gets or sets a value indicating the currently selected text in the control."
End Class
