''' <summary>Part 003: the form-161 part A converter, run from its start.</summary>
Public Class Form1Tests
    ''' <summary>A folder with the link file and the input given.</summary>
    Private Shared Function Prepare(strInput As String) As String
        ' NewFolder must give a folder that already holds a Mastar subfolder, because
        ' File.WriteAllText creates no folders; the third test also checks that this subfolder
        ' stays empty.
        Dim dir = NewFolder()
        ' The link file has one tagged line for each of the input folder, the input file, the
        ' output folder and the output file. Both folders are this test folder with a trailing
        ' slash, so Data161Part1.txt is read and Termination.xml is written beside it.
        File.WriteAllText(Path.Combine(dir, "Mastar/Data161.Txt"),
            "<PathFileName161>" & dir & "/" & vbCrLf & "<FileName161Txt>Data161Part1.txt" & vbCrLf &
            "<Path161Xml>" & dir & "/" & vbCrLf & "<FileName161Xml>Termination.xml" & vbCrLf)
        File.WriteAllText(Path.Combine(dir, "Data161Part1.txt"), strInput)
        Return dir
    End Function

    <Fact>
    Public Sub StartConvertsTheLinkedInputToXmlAndDeletesIt()
        ' The sample input is read from the test's working folder and copied unchanged into the
        ' linked input.
        Dim dir = Prepare(File.ReadAllText("Data161Part1.txt"))

        ' RunProgram gives 1 here and in both failure tests, so success or failure is judged only
        ' by the files left behind.
        Assert.Equal(1, RunProgram(dir))

        ' A successful conversion deletes its input.
        Assert.False(File.Exists(Path.Combine(dir, "Data161Part1.txt")))
        Dim bytes = File.ReadAllBytes(Path.Combine(dir, "Termination.xml"))
        ' The first byte is '<', so this XML has no byte-order mark, unlike part 004, whose test
        ' expects one.
        Assert.Equal(AscW("<"c), CInt(bytes(0)))
        Dim doc = XDocument.Load(Path.Combine(dir, "Termination.xml"))
        Assert.Equal("EmploymentTerminationInterface", doc.Root.Name.LocalName)
        ' Element returns the first child of that name at each step, so only the first employee of
        ' the sample is checked.
        Dim employee = doc.Root.Element("InterfaceBody").Element("AddressingEntity").Element("EmployerDetails").Element("EmployeeList").Element("EmployeeDetails")
        Assert.Equal("123456782", employee.Element("EmployeeIdNumber").Value)
        Assert.Equal("dana@example.com", employee.Element("EmployeeContactDetails").Element("EmployeeEmail").Value)
        Assert.Equal("20251231", employee.Element("EmploymentPeriod").Element("EmploymentRetirementDate").Value)
        Assert.Equal("15000", employee.Element("NonConsecutiveWorkPeriods").Element("WorkPeriod").Element("WorkPeriodLastSalary").Value)
        Assert.Equal("0", employee.Element("BudgetaryPension").Element("SalaryForBudgetaryPensionCalculation").Value)
        ' Parent.Parent of EmployeeDetails is EmployerDetails, and its ContactEmail is the
        ' employer's address, separate from the employee's own address checked above.
        Assert.Equal("employer@example.com", employee.Parent.Parent.Element("ContactEmail").Value)
        Assert.Equal("20260101", employee.Element("PreRetirementPension").Element("Grant").Element("PensionConversionDate").Value)
    End Sub

    ''' <summary>A date with no leading zeros cannot be converted: the error is shown, the input stays and no XML is left.</summary>
    <Fact>
    Public Sub ConversionErrorKeepsTheInputAndLeavesNoXml()
        ' The sample must hold exactly the text <EmploymentStartDate>01/02/2010. If it did not,
        ' Replace would change nothing, the conversion would succeed, and the input would be
        ' deleted, failing the checks below.
        Dim dir = Prepare(File.ReadAllText("Data161Part1.txt").Replace("<EmploymentStartDate>01/02/2010", "<EmploymentStartDate>1/2/2010"))

        Assert.Equal(1, RunProgram(dir))

        Assert.True(File.Exists(Path.Combine(dir, "Data161Part1.txt")))
        Assert.False(File.Exists(Path.Combine(dir, "Termination.xml")))
    End Sub

    <Fact>
    Public Sub StartWithoutLinkFileShowsItsMessageAndWritesNothing()
        ' No link file is written, so the folder holds only the empty Mastar subfolder.
        Dim dir = NewFolder()

        Assert.Equal(1, RunProgram(dir))

        ' GetFiles lists only top-level files, so Mastar is checked separately for any entry.
        Assert.Empty(Directory.GetFiles(dir))
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(dir, "Mastar")))
    End Sub
End Class
