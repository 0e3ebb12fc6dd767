' Stand-in for LabelArray of the VB6 compatibility library, which is not to be had here: only the
' members that Project1's designer code calls. It keeps each label under the index it is given.
Namespace VB6
    Public Class LabelArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly m_labels As New Dictionary(Of Short, Label)

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal o As Label, ByVal Index As Short)
            m_labels(Index) = o
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
