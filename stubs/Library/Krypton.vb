' Stand-in for ComponentFactory.Krypton.Toolkit, which no registry serves: plain Windows Forms
' types with only the members that the program's designer files use.
Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteMode
        Office2010Silver = 7
    End Enum

    Public Enum PaletteModeManager
        Office2010Silver
    End Enum

    Public Class KryptonForm
        Inherits Form

        Public Property PaletteMode As PaletteMode
    End Class

    Public Class KryptonButton
        Inherits Button

        Public Property PaletteMode As PaletteMode
        Public ReadOnly Property Values As ButtonValues

        Public Sub New()
            Values = New ButtonValues(Me)
        End Sub
    End Class

    ''' <summary>The button's values; its Text is the button's own text.</summary>
    Public Class ButtonValues
        Private ReadOnly owner As Control

        Public Sub New(ByVal owner As Control)
            Me.owner = owner
        End Sub

        Public Property Text As String
            Get
                Return owner.Text
            End Get
            Set(ByVal value As String)
                owner.Text = value
            End Set
        End Property
    End Class

    Public Class KryptonManager
        Inherits Component

        Public Property GlobalPaletteMode As PaletteModeManager

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace
