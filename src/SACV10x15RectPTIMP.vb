' Defines a composite block type that supplies its own toolbox metadata (name, image, gray color,
' category, extra text) and builds its child blocks through CreateBlocks in both constructors. The
' class is serializable, so one constructor serves new instances and another serves
' deserialization.
Imports System.ComponentModel
Imports Distech.Gpl.Model
Imports Distech.Gpl.Model.Analysis
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports Distech.Gpl.Model.Shapes.Connectors
Imports Distech.Gpl.Model.Shapes.Labels
Imports Distech.Gpl.Model.Utils
Imports System.Drawing
Imports System.Resources
Imports System.Runtime.Serialization

<Serializable()> _
    <SinglePlatformRequirement("AdvancedMath")> _
    <SinglePlatformRequirement("AdvancedMath")> _
    <SinglePlatformRequirement("AdvancedMath")> _
    <SinglePlatformRequirement("AdvancedMath")> _
    <SinglePlatformRequirement("AdvancedMath")> _
    <SinglePlatformRequirement("AdvancedMath")> _
    <SinglePlatformRequirement("AdvancedMath")> _
    Partial Public Class SACV10x15RectPTIMP
    Inherits CompositeBlock

#Region "Block definition"
    Public Overrides ReadOnly Property ProgrammaticName As String
        Get
            Return "SACV 10x15 Rect PT IMP"
        End Get
    End Property

    Protected Overrides Function InternalGetImage() As Image
        Return My.Resources.SACV10x15RectPTIMP
    End Function

    Public Overrides ReadOnly Property Color As Color
        Get
            Return Color.FromArgb(169, 169, 169)
        End Get
    End Property

    Public Overrides ReadOnly Property Category As BlockCategory
        Get
            Return CType(1000, BlockCategory)
        End Get
    End Property

    ''' <summary>
    ''' Browsable(False) keeps this text out of property grids that honor System.ComponentModel
    ''' attributes.
    ''' </summary>
    <Browsable(False)> _
    Public Overrides ReadOnly Property ExtraInformation As String
        Get
            Return "Toolbox: Smart Air Control Valve v1.0"

        End Get
    End Property
#End Region

#Region "CTOR & Serialization"

    ''' <summary>
    ''' Child blocks are created first, then the width is fixed at 156.
    ''' </summary>
    Public Sub New()
        CreateBlocks()
        MyBase.Width = 156
    End Sub

    ''' <summary>
    ''' The base restores serialized state before CreateBlocks runs; unlike the parameterless
    ''' constructor, this path does not set Width.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)
        CreateBlocks()
    End Sub

#End Region

    ''' <summary>
    ''' Left empty, so this block adds no properties of its own.
    ''' </summary>
    Protected Overrides Sub CreateProperties()

    End Sub
End Class
