''' <summary>Part 004: the uniform-structure employer interface converter, run from its start.</summary>
Public Class Form1Tests
    ''' <summary>
    ''' These are section header lines in the order Prepare writes them. Each is followed by one
    ''' data line except GufHamimshak, which stands alone.
    ''' </summary>
    Private Shared ReadOnly Sections As String() = {"KoteretKovetz", "NetuneiGoremSholech", "NetuneiGoremNimaan", "GufHamimshak",
        "YeshutGoremPoneLemislaka", "PirteiHaavaratKsafim", "ZihuiShemMismachBeramatEirua", "PirteiKupa", "PirteiOved",
        "ChodeshMaskoretVestatusOved", "PizulHafrashotOvedBeKupa_Pizuiem", "PizulHafrashotOvedBeKupa_TgmuleOved",
        "PizulHafrashotOvedBeKupa_TgmuleMaved", "PizulHafrashotOvedBeKupa_OKA", "PizulHafrashotOvedBeKupa_Tagmulim47",
        "PizulHafrashotOvedBeKupa_ShonotOved", "PizulHafrashotOvedBeKupa_ShonotMaved", "SachHafrashaLeKupaBechodeshMaskoretOved",
        "SachHafrashaLeOvedBekupa", "SachHafrashaLeKupaMaasik", "ReshumatSgira"}

    ''' <summary>Writes the link file and an input of every section, each data line given by dataLine(section).</summary>
    Private Shared Function Prepare(dataLine As Func(Of String, String)) As String
        Dim dir = NewFolder()
        ' The link file is one line of six quoted, comma-separated fields: the folder with a
        ' trailing slash, MvneAhd., xml, a 14-digit timestamp, a 9-digit number and 7. The output
        ' name MvneAhd.xml checked below is the second and third fields joined.
        File.WriteAllText(Path.Combine(dir, "Mastar/MvneAhd.Txt"), """" & dir & "/"",""MvneAhd."",""xml"",""20261215120000"",""512345678"",""7""" & vbCrLf)
        ' The first line is the root element name that the output XML must carry.
        Dim lines As New List(Of String) From {"MimshakMaasikim"}
        For Each section In Sections
            lines.Add(section)
            ' dataLine picks each section's text, so a test can break one section and keep the
            ' others filled.
            If section <> "GufHamimshak" Then lines.Add(dataLine(section))
        Next
        File.WriteAllLines(Path.Combine(dir, "MvneAhd.Txt"), lines)
        Return dir
    End Function

    Private Shared Function Filled(section As String) As String
        ' Seventy repeats give a 700-character line whose character at index i is the digit i mod
        ' 10, so any fixed-width field taken from it is known by its position alone. For example,
        ' Substring(26, 18) is 678901234567890123.
        Dim line = String.Concat(Enumerable.Repeat("0123456789", 70))
        ' Only the KoteretKovetz line gets 12 in front, making it 702 characters long. The test
        ' reads those first two characters back as SUG-MIMSHAK.
        Return If(section = "KoteretKovetz", "12" & line, line)
    End Function

    <Fact>
    Public Sub StartConvertsType12InputToXmlWithExemptPaymentsAndDeletesIt()
        Dim dir = Prepare(AddressOf Filled)

        Assert.Equal(1, RunProgram(dir))

        Assert.False(File.Exists(Path.Combine(dir, "MvneAhd.Txt")))
        Dim bytes = File.ReadAllBytes(Path.Combine(dir, "MvneAhd.xml"))
        ' Unlike part 003, this output must start with the UTF-8 byte-order mark EF BB BF.
        Assert.Equal({&HEF, &HBB, &HBF}, bytes.Take(3).Select(Function(b) CInt(b)).ToArray())
        Dim doc = XDocument.Load(Path.Combine(dir, "MvneAhd.xml"))
        Assert.NotNull(doc.Declaration)
        Assert.Equal("MimshakMaasikim", doc.Root.Name.LocalName)
        Assert.Equal("12", doc.Descendants("SUG-MIMSHAK").Single().Value)
        Dim exempt = doc.Descendants("SACH-TASHLUMIM-PTURIM").ToList()
        Assert.Equal(7, exempt.Count)
        ' Filled("") gives the unprefixed line, so each of the seven elements must hold the 18
        ' characters at index 26 of an ordinary data line.
        Assert.All(exempt, Sub(x) Assert.Equal(Filled("").Substring(26, 18), x.Value))
        Assert.NotNull(doc.Descendants("ReshumatSgira").SingleOrDefault())
    End Sub

    <Fact>
    Public Sub StartWithoutLinkFileShowsItsMessageAndWritesNothing()
        Dim dir = NewFolder()

        Assert.Equal(1, RunProgram(dir))

        Assert.Empty(Directory.GetFiles(dir))
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(dir, "Mastar")))
    End Sub

    <Fact>
    Public Sub DataLineShorterThanItsLayoutShowsTheErrorKeepsTheInputAndLeavesNoXml()
        Dim dir = Prepare(Function(section) If(section = "NetuneiGoremNimaan", "1", Filled(section)))

        Assert.Equal(1, RunProgram(dir))

        ' After the error the input is kept and no MvneAhd.xml exists.
        Assert.True(File.Exists(Path.Combine(dir, "MvneAhd.Txt")))
        Assert.False(File.Exists(Path.Combine(dir, "MvneAhd.xml")))
    End Sub
End Class
