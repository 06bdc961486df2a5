' Stands in for ArcObjects: ESRI.ArcGIS.ADF.BaseClasses.BaseCommand, the base class of ArcMap commands.
' The host reads Caption, Category, Message, Tooltip, Name and Bitmap, calls OnCreate(application) once and
' OnClick on each click while Enabled.
Namespace ESRI.ArcGIS.ADF.BaseClasses

    Public MustInherit Class BaseCommand
        Protected m_caption As String
        Protected m_category As String
        Protected m_message As String
        Protected m_toolTip As String
        Protected m_name As String
        Protected m_bitmap As System.Drawing.Bitmap

        Protected Sub New()
        End Sub

        Public MustOverride Sub OnCreate(hook As Object)

        Public Overridable Sub OnClick()
        End Sub

        ''' <summary>
        ''' This is always True in this stub; the ArcObjects BaseCommand returns its protected
        ''' m_enabled field, which the stub does not declare.
        ''' </summary>
        Public Overridable ReadOnly Property Enabled As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overridable ReadOnly Property Caption As String
            Get
                Return m_caption
            End Get
        End Property

        Public Overridable ReadOnly Property Category As String
            Get
                Return m_category
            End Get
        End Property

        Public Overridable ReadOnly Property Message As String
            Get
                Return m_message
            End Get
        End Property

        Public Overridable ReadOnly Property Tooltip As String
            Get
                Return m_toolTip
            End Get
        End Property

        Public Overridable ReadOnly Property Name As String
            Get
                Return m_name
            End Get
        End Property

        Public Overridable ReadOnly Property Bitmap As System.Drawing.Bitmap
            Get
                Return m_bitmap
            End Get
        End Property
    End Class

End Namespace
