' Stand-in for the AsysExtendControl control library: the plain Aec controls (label, button, check box,
' radio button, panels, numeric up-down, picture box, list boxes, tab control, month calendar).
' Each is its WinForms base plus ToolTipText (shown through a ToolTip) and the bound-value members
' AefBase reads and writes (DBColumn, DBValue, InitValue, NotInitialize).
Namespace AsysExtendControl

    ''' <summary>ToolTipText を表示する共有の ToolTip</summary>
    Friend Module mdAecToolTip
        Private _ttShared As ToolTip

        Friend Sub gs_SetToolTip(ctl As Control, sText As String)
            If _ttShared Is Nothing Then
                If String.IsNullOrEmpty(sText) Then Return
                _ttShared = New ToolTip
            End If
            _ttShared.SetToolTip(ctl, sText)
        End Sub
    End Module

    Public Class AecLabel
        Inherits Label
        Private _sToolTipText As String
        Public Property DBColumn As String
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property
    End Class

    Public Class AecButton
        Inherits Button
        Private _sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property
    End Class

    Public Class AecCheckBox
        Inherits CheckBox
        Private _sToolTipText As String
        Public Property DBColumn As String
        ''' <summary>チェック時の値（空なら "1"、未チェックは "0"）</summary>
        Public Property DBValue As String
        Public Property InitValue As Boolean
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property

        Friend Function gf_GetValue() As String
            If Not Me.Checked Then Return "0"
            Return If(String.IsNullOrEmpty(DBValue), "1", DBValue)
        End Function

        Friend Sub gs_SetValue(sValue As String)
            If String.IsNullOrEmpty(DBValue) Then
                Me.Checked = (sValue = "1" OrElse String.Equals(sValue, "True", StringComparison.OrdinalIgnoreCase))
            Else
                Me.Checked = (sValue = DBValue)
            End If
        End Sub
    End Class

    Public Class AecRadioButton
        Inherits RadioButton
        Private _sToolTipText As String
        ''' <summary>同じグループのラジオボタンは同じ DBColumn を持つ</summary>
        Public Property DBColumn As String
        ''' <summary>選択時の値</summary>
        Public Property DBValue As String
        Public Property InitValue As Boolean
        Public Property NotInitialize As Boolean
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property
    End Class

    Public Class AecPanel
        Inherits Panel
        Private _sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property
    End Class

    Public Class AecGroupBox
        Inherits GroupBox
        Private _sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property
    End Class

    Public Class AecNumericUpDown
        Inherits NumericUpDown
        Private _sToolTipText As String
        Public Property DBColumn As String
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property

        Friend Sub gs_SetValue(sValue As String)
            Dim dValue As Decimal = CDec(Val(sValue))
            Me.Value = Math.Min(Math.Max(dValue, Me.Minimum), Me.Maximum)
        End Sub
    End Class

    Public Class AecPictureBox
        Inherits PictureBox
        Private _sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property
    End Class

    Public Class AecListBox
        Inherits ListBox
        Private _sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property
    End Class

    Public Class AecCheckedListBox
        Inherits CheckedListBox
        Private _sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property

        ''' <summary>選択行を一つ上へ移す（チェック状態も移す）</summary>
        Public Sub SelectedRowUp()
            ls_MoveSelected(-1)
        End Sub

        ''' <summary>選択行を一つ下へ移す（チェック状態も移す）</summary>
        Public Sub SelectedRowDown()
            ls_MoveSelected(1)
        End Sub

        Private Sub ls_MoveSelected(iStep As Integer)
            Dim iIndex As Integer = Me.SelectedIndex
            Dim iNext As Integer = iIndex + iStep
            If iIndex < 0 OrElse iNext < 0 OrElse iNext >= Me.Items.Count Then Return
            Dim oItem As Object = Me.Items(iIndex)
            Dim bChecked As Boolean = Me.GetItemChecked(iIndex)
            Me.BeginUpdate()
            Me.Items.RemoveAt(iIndex)
            Me.Items.Insert(iNext, oItem)
            Me.SetItemChecked(iNext, bChecked)
            Me.SelectedIndex = iNext
            Me.EndUpdate()
        End Sub
    End Class

    Public Class AecTabControl
        Inherits TabControl
        Private _sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property
    End Class

    ''' <summary>MonthCalendar（名前の綴りは元のまま "Calender"）</summary>
    Public Class AecMonthCalender
        Inherits MonthCalendar
        Private _sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property
    End Class

End Namespace
