' RichTextBox wrapper whose agx properties forward to the base Rtf, AutoSize and BorderStyle, and
' whose InitLayout removes the border and sets a Tahoma 8 font.
Imports System.Windows.Forms

Friend Class agxRichTextBox
    Inherits System.Windows.Forms.RichTextBox

#Region " Properties - RichTextBox "
    <System.ComponentModel.DefaultValue("")> Public Property agxRtf() As [String]
        Get
            Return MyBase.Rtf
        End Get
        Set(ByVal value As [String])
            MyBase.Rtf = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> Public Property agxAutoSize() As Boolean
        Get
            Return MyBase.AutoSize
        End Get
        Set(ByVal value As Boolean)
            MyBase.AutoSize = value
        End Set
    End Property
    ''' <summary>
    ''' Without a DefaultValue attribute, the designer serializes this property whatever its value.
    ''' </summary>
    Public Property agxBorderStyle() As BorderStyle
        Get
            Return MyBase.BorderStyle
        End Get
        Set(ByVal value As BorderStyle)
            MyBase.BorderStyle = value
        End Set
    End Property
#End Region '/ Properties - RichTextBox

#Region " Other Stuff "
    Protected Overrides Sub InitLayout()
        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None
        ' A new Font object is created on each InitLayout call rather than shared between
        ' instances.
        MyBase.Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
    End Sub

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub
#End Region '/ Other Stuff    
End Class
