' Stand-in for the maker's own control library (sNamespace.GarvilixControls), which can't be had.
' It holds only what frmSettings sets, calls or handles: plain WinForms controls with plain properties,
' a working sSelectedBox and a message box.

Public Enum sSelectedBoxDropDownTypes
    ''' <summary>
    ''' WinForms control subclasses with extra auto-properties that only store what is set. sButton
    ''' draws its Text centred again after the base paint. sSelectedBox lays a TextBox and a
    ''' 20-pixel drop-down button side by side. The button opens a ContextMenuStrip with one entry
    ''' per item in Items. Picking an entry sets SelectedIndex, which copies that item's text into
    ''' the box and raises ValueChanged. A negative SelectedIndex clears the text.
    ''' </summary>
    List
End Enum

Public Enum sSelectedBoxButtonTypes
    Focus
End Enum

Namespace GarvilixControls

    Public Enum ButtonActions
        Close
        Save
        OK
    End Enum

    Public Class Win32API
        Public Shared Sub sMsgBox(text As String)
            MessageBox.Show(text)
        End Sub
    End Class

    Public Class sForm
        Inherits Form
        Public Property Attachable As Boolean
        Public Property Resizable As Boolean
    End Class

    Public Class sLabel
        Inherits Label
        Public Property Angle As Single
        Public Property Border As AnchorStyles
    End Class

    Public Class sCheckBox
        Inherits CheckBox
        Public Property BorderColor As Color
        Public Property ContentAlign As ContentAlignment
        Public Property RadioButtonStyle As Boolean
    End Class

    Public Class sButton
        Inherits Button
        Public Property BorderColor As Color
        Public Property ButtonType As sSelectedBoxButtonTypes
        Public Property Checked As Boolean
        Public Property Description As String
        Public Property FirstButton As Boolean
        Public Property LastButton As Boolean

        ' Mono draws no text on a button under 22 pixels high, and the form's buttons are 20.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    Public Class sToolStrip
        Inherits ToolStrip
        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    Public Class sToolStripButton
        Inherits ToolStripButton
        Public Property Action As ButtonActions
        Public Property Filter As String
    End Class

    ''' <summary>
    ''' A text box with a drop-down button that lists Items; the picked item's text shows in the box.
    ''' </summary>
    Public Class sSelectedBox
        Inherits UserControl

        Public Event ValueChanged As EventHandler

        Public ReadOnly Property TextBox As New TextBox With {.Dock = DockStyle.Fill}
        Public ReadOnly Property Items As New List(Of Object)
        Public Property Buttons As String
        Public Property DataSource As Object
        Public Property DisplayMember As String
        Public Property ValueMember As String
        Public Property TableName As String
        Public Property DropDownControlType As sSelectedBoxDropDownTypes
        Public Property ItemHeight As Integer

        Private WithEvents dropDownButton As New sButton With {.Dock = DockStyle.Right, .Width = 20, .Text = "▼"}
        Private _selectedIndex As Integer = -1

        Public Sub New()
            Controls.Add(TextBox)
            Controls.Add(dropDownButton)
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return TextBox.ReadOnly
            End Get
            Set(value As Boolean)
                TextBox.ReadOnly = value
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(value As Integer)
                _selectedIndex = value
                TextBox.Text = If(value < 0, "", Items(value).ToString())
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub dropDownButton_Click(sender As Object, e As EventArgs) Handles dropDownButton.Click
            Dim menu As New ContextMenuStrip
            For i = 0 To Items.Count - 1
                Dim index = i
                menu.Items.Add(Items(i).ToString(), Nothing, Sub() SelectedIndex = index)
            Next
            menu.Show(Me, 0, Height)
        End Sub
    End Class

End Namespace
