Imports System.Globalization
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks

''' <summary>
''' Plays the host's part. With no arguments it lists the toolbox; with a block's name, a
''' Velocity Pressure and a Damper Position it runs that block, a copy of it and a reloaded save.
''' </summary>
Module Program

    ''' <summary>
    ''' Main finds every CompositeBlock type in the assembly of SACV12RDORIMP and creates one
    ''' instance of each. With no arguments it prints each block's name, numeric category, color,
    ''' extra information, distinct platform requirements and image size. With arguments it looks up
    ''' the block named by the first one and returns 1 if none matches. Otherwise it runs Airflow on
    ''' the block itself, on its Clone and on a BinaryFormatter round trip, so the three results can
    ''' be compared.
    ''' </summary>
    Function Main(ByVal args As String()) As Integer
        ' Each matching type is instantiated through its parameterless constructor.
        Dim blocks = GetType(IxteTo.SmartAirControlValve.SACV12RDORIMP).Assembly.GetTypes().
            Where(Function(t) GetType(CompositeBlock).IsAssignableFrom(t)).
            Select(Function(t) CType(Activator.CreateInstance(t), CompositeBlock)).ToList()

        If args.Length = 0 Then
            For Each block In blocks
                Dim requirements = block.GetType().GetCustomAttributes(GetType(SinglePlatformRequirementAttribute), False).
                    Cast(Of SinglePlatformRequirementAttribute)().Select(Function(a) a.Requirement).Distinct()
                Dim image = block.GetImage()
                Console.WriteLine("{0} | category {1} | {2} | {3} | requires {4} | image {5}x{6}",
                    block.ProgrammaticName, CInt(block.Category), block.Color, block.ExtraInformation,
                    String.Join(", ", requirements), image.Width, image.Height)
            Next
            Return 0
        End If

        Dim found = blocks.FirstOrDefault(Function(b) b.ProgrammaticName = args(0))
        If found Is Nothing Then
            Console.WriteLine("No block is named ""{0}"".", args(0))
            Return 1
        End If
        ' A block name must be followed by two numbers, parsed with the invariant culture so that
        ' "0.5" reads the same on any locale.
        Dim velocityPressure = Single.Parse(args(1), CultureInfo.InvariantCulture)
        Dim damperPosition = Single.Parse(args(2), CultureInfo.InvariantCulture)

        Console.WriteLine("Airflow Calculation: {0}", Airflow(found, velocityPressure, damperPosition))
        ' The first Airflow call has already set both inputs on found, so the clone and the saved
        ' copy start from those values.
        Console.WriteLine("Copy: {0}", Airflow(CType(found.Clone(), Block), velocityPressure, damperPosition))
        Dim formatter As New BinaryFormatter()
        Using stream As New MemoryStream()
            formatter.Serialize(stream, found)
            ' Rewinding is needed, or Deserialize would begin reading at the end of the stream.
            stream.Position = 0
            Console.WriteLine("Reloaded: {0}", Airflow(CType(formatter.Deserialize(stream), Block), velocityPressure, damperPosition))
        End Using
        Return 0
    End Function

    ''' <summary>
    ''' The port names must match the exported names exactly.
    ''' </summary>
    Private Function Airflow(ByVal block As Block, ByVal velocityPressure As Single, ByVal damperPosition As Single) As Single
        block.InputPorts("Velocity Pressure").Value = velocityPressure
        block.InputPorts("Damper Position").Value = damperPosition
        Return block.OutputPorts("Airflow Calculation").Value
    End Function

End Module
