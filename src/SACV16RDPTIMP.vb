' Defines a composite toolbox block with a fixed name, image, colour, category and tooltip text;
' both constructors fill in its inner blocks through CreateBlocks, and only the default one sets
' the width to 156.
Imports System.Drawing.Design
Imports System.Runtime.Serialization
Imports System.ComponentModel

Imports Distech.Gpl.Model
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports Distech.Shapes

<Serializable>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
Partial Public Class SACV16RDPTIMP
  Inherits CompositeBlock

  Public Overrides ReadOnly Property ProgrammaticName As String
    Get
      Return "SACV 16RD PT IMP"
    End Get
  End Property

  Protected Overrides Function InternalGetImage() As Image

    Return My.Resources.SACV16RDPTIMP

  End Function

  Public Overrides ReadOnly Property Color As Color
    Get
      ' The argument is a packed ARGB integer, and it is negative because the top byte (alpha) has
      ' its high bit set.
      Return System.Drawing.Color.FromArgb(-5658199)
    End Get
  End Property

  Public Overrides ReadOnly Property Category As BlockCategory
    Get
      Return CType(1000, BlockCategory)
    End Get
  End Property

  <Browsable(False)>
  Public Overrides ReadOnly Property ExtraInformation As String
    Get
      Return "Toolbox: Smart Air Control Valve v1.0"
    End Get
  End Property

  Public Sub New()

    CreateBlocks() ' Composite
    Width = 156

  End Sub

  Protected Sub New(info As SerializationInfo, context As StreamingContext)
    MyBase.New(info, context)
    ' Runs after the base constructor has read the serialized data, so loaded instances get inner
    ' blocks too.
    CreateBlocks()
  End Sub

  ''' <summary>
  ''' Left empty, so the block adds no properties of its own.
  ''' </summary>
  Protected Overrides Sub CreateProperties()

  End Sub

End Class
