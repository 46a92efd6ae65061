' Stand-ins for the ActiveX common controls (MSComctlLib) that frmMain hosts, which can't be
' had here. Each is a host control, as AxHost is, that hands on to the Windows Forms control
' doing the work, with only the members that the form calls.
Namespace AxMSComctlLib
    Public MustInherit Class AxControl(Of T As {Control, New})
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Protected ReadOnly Inner As New T With {.Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(Inner)
        End Sub

        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class AxProgressBar
        Inherits AxControl(Of ProgressBar)

        Public Property Value As Single
            Get
                Return Inner.Value
            End Get
            Set(ByVal Value As Single)
                Inner.Value = CInt(Value)
            End Set
        End Property
    End Class

    Public Class AxStatusBar
        Inherits AxControl(Of StatusBar)

        Public Property SimpleText As String
            Get
                Return Inner.Text
            End Get
            Set(ByVal Value As String)
                Inner.Text = Value
            End Set
        End Property
    End Class

    Public Class AxListView
        Inherits AxControl(Of ListView)

        Public Sub New()
            Inner.View = View.List
            Inner.HideSelection = False
        End Sub

        Public ReadOnly Property ListItems As MSComctlLib.ListItems
            Get
                Return New MSComctlLib.ListItems(Inner)
            End Get
        End Property

        ' The selected row, or Nothing.
        Public ReadOnly Property SelectedItem As MSComctlLib.ListItem
            Get
                Return If(Inner.SelectedItems.Count = 0, Nothing, CType(Inner.SelectedItems(0), MSComctlLib.ListItem))
            End Get
        End Property
    End Class
End Namespace

Namespace MSComctlLib
    ' The rows of a list view. As in the ActiveX control, they count from 1.
    Public Class ListItems
        Private ReadOnly view As ListView

        Public Sub New(ByVal view As ListView)
            Me.view = view
        End Sub

        Public Function Add(Optional ByVal Index As Object = Nothing, Optional ByVal Key As Object = Nothing, Optional ByVal Text As Object = Nothing) As ListItem
            Dim item As New ListItem With {.Text = CStr(Text)}
            view.Items.Add(item)
            Return item
        End Function

        Public Sub Remove(ByVal Index As Integer)
            view.Items.RemoveAt(Index - 1)
        End Sub
    End Class

    Public Class ListItem
        Inherits ListViewItem

        Public Shadows ReadOnly Property Index As Integer
            Get
                Return MyBase.Index + 1
            End Get
        End Property
    End Class
End Namespace
