' Stand-in for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (the VB6 compatibility
' library), with only the members the program's forms use.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Protected ReadOnly Controls As New Dictionary(Of Short, T)

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Overridable Sub SetIndex(ByVal o As T, ByVal Index As Short)
            Controls(Index) = o
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            For Each Pair As KeyValuePair(Of Short, T) In Controls
                If Pair.Value Is o Then Return Pair.Key
            Next
            Throw New ArgumentException("Control is not in this array.")
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return Controls(Index)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)

        ' Raised by each member, with the member as sender.
        Public Event CheckedChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        ''' <summary>
        ''' Only CheckedChanged is relayed from the members; the library's RadioButtonArray also
        ''' raises their other events, such as Click.
        ''' </summary>
        Public Overrides Sub SetIndex(ByVal o As RadioButton, ByVal Index As Short)
            MyBase.SetIndex(o, Index)
            AddHandler o.CheckedChanged, AddressOf MemberCheckedChanged
        End Sub

        Private Sub MemberCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckedChanged(sender, e)
        End Sub
    End Class

End Namespace
