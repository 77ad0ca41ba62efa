' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinStatusBar: UltraStatusBar is a StatusStrip whose panels are labels;
' a Date panel shows today's date, a KeyState panel shows its text while the key is on.

Namespace Infragistics.Win.UltraWinStatusBar

    Public Enum PanelStyle
        Text = 0
        AutoStatusText = 1
        [Date] = 2
        Time = 3
        KeyState = 4
        Progress = 5
        ControlContainer = 6
        Button = 7
    End Enum

    Public Enum PanelSizingMode
        Adjustable = 0
        Automatic = 1
        Fixed = 2
        Spring = 3
    End Enum

    Public Enum KeyState
        CapsLock = 0
        NumLock = 1
        ScrollLock = 2
        Insert = 3
    End Enum

    Public Enum KeyStateDisplayStyle
        Text = 0
        CheckBox = 1
    End Enum

    Public Class KeyStateInfo
        Public Property Key() As KeyState
        Public Property DisplayStyle() As KeyStateDisplayStyle
    End Class

    Public Class UltraStatusPanel
        Friend ReadOnly Label As New ToolStripStatusLabel()
        Private mStyle As PanelStyle
        Private mText As String = ""
        Private mSizingMode As PanelSizingMode

        Public Sub New()
            KeyStateInfo = New KeyStateInfo()
        End Sub

        Public Property Key() As String
        Public Property KeyStateInfo() As KeyStateInfo
        Public Property Appearance() As Appearance = New Appearance()
        Public Property Tag() As Object

        Public Property Text() As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, "")
                Refresh()
            End Set
        End Property

        Public Property Style() As PanelStyle
            Get
                Return mStyle
            End Get
            Set(ByVal value As PanelStyle)
                mStyle = value
                Refresh()
            End Set
        End Property

        Public Property SizingMode() As PanelSizingMode
            Get
                Return mSizingMode
            End Get
            Set(ByVal value As PanelSizingMode)
                mSizingMode = value
                Label.Spring = (value = PanelSizingMode.Spring)
                Label.AutoSize = (value <> PanelSizingMode.Fixed)
            End Set
        End Property

        Public Property Width() As Integer
            Get
                Return Label.Width
            End Get
            Set(ByVal value As Integer)
                Label.AutoSize = False
                Label.Width = value
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Return Label.Visible
            End Get
            Set(ByVal value As Boolean)
                Label.Visible = value
            End Set
        End Property

        ''' <summary>Shows what the style asks for: the text, today's date, the time or a key's state.</summary>
        Friend Sub Refresh()
            Select Case mStyle
                Case PanelStyle.Date
                    Label.Text = DateTime.Today.ToShortDateString()
                ' In this stub the time, like the date and the key state, is read only when
                ' Refresh runs: on setting Text or Style, on insertion into the panels collection,
                ' and on key-up in the bar itself. No timer updates it, unlike the Infragistics
                ' Time panel, which keeps showing the current time.
                Case PanelStyle.Time
                    Label.Text = DateTime.Now.ToShortTimeString()
                Case PanelStyle.KeyState
                    Dim k As Keys = If(KeyStateInfo.Key = KeyState.NumLock, Keys.NumLock, If(KeyStateInfo.Key = KeyState.ScrollLock, Keys.Scroll, If(KeyStateInfo.Key = KeyState.Insert, Keys.Insert, Keys.CapsLock)))
                    Label.Enabled = Control.IsKeyLocked(k)
                    Label.Text = mText
                Case Else
                    Label.Text = mText
            End Select
        End Sub
    End Class

    Public Class PanelsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraStatusPanel)
        Private ReadOnly mBar As UltraStatusBar

        Friend Sub New(ByVal bar As UltraStatusBar)
            mBar = bar
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraStatusPanel)
            MyBase.InsertItem(index, item)
            mBar.Items.Insert(index, item.Label)
            item.Refresh()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            mBar.Items.Remove(Me(index).Label)
            MyBase.RemoveItem(index)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each p As UltraStatusPanel In Me
                mBar.Items.Remove(p.Label)
            Next
            MyBase.ClearItems()
        End Sub

        Public Sub AddRange(ByVal panels As UltraStatusPanel())
            For Each p As UltraStatusPanel In panels
                Add(p)
            Next
        End Sub

        Public Overloads Function Add(ByVal key As String) As UltraStatusPanel
            Dim p As New UltraStatusPanel()
            p.Key = key
            Add(p)
            Return p
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraStatusPanel
            Get
                Return Me.FirstOrDefault(Function(p) String.Equals(p.Key, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class UltraStatusBar
        Inherits StatusStrip
        Implements ISupportInitialize

        Private ReadOnly mPanels As PanelsCollection

        Public Sub New()
            mPanels = New PanelsCollection(Me)
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property Panels() As PanelsCollection
            Get
                Return mPanels
            End Get
        End Property

        Public Property PanelAppearance() As Appearance = New Appearance()
        Public Property UseOsThemes() As DefaultableBoolean
        Public Property ViewStyle() As Integer

        Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            For Each p As UltraStatusPanel In mPanels
                p.Refresh()
            Next
        End Sub
    End Class

End Namespace
