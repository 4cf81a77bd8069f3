''' <summary>Part 003: the form-161 part A converter, run from its start.</summary>
Public Class Form1Tests
    Private Const Input161 As String =
"<EmployerDetails>
<EmployerDeductionFileNumber>912345678
<ContactMobileNumber>0501234567
<ContactEmail>
<EmployeeList>
<EmployeeIdNumber>123456782
<FirstName>Dana
<LastName>Levi
<EmployeeMobileNumber>0527654321
<EmployeeEmail>dana@example.com
<HolderOfControllingInterest>0
<RelativeHolderOfControllingInterest>0
<RetirmentReason>1
<EmploymentPeriod>
<EmploymentStartDate>01/02/2010
<EmploymentRetirementDate>31/12/2025
<Period>
<WorkPeriodStartDate>01/02/2010
<WorkPeriodEndDate>31/12/2025
<WorkPeriodEmploymentRate>100
<WorkPeriodLastSalary>15000
<SA6>
<FullLastSalaryBeforeRetirement>15000
<LastInsuredSalary>15000
<SeveranceSalary>15000
<SA7>
<EntitlementDate>
<SalaryForBudgetaryPensionCalculation>
<MA8>
<PaymentTaxYear>2025
<PaymentAmount>50000
<MA9>
<PayerNameA9>Fund
<NonTaxExemptPayerDeductionFileNumberA9>
<PayerTypeCodeA9>1
<PaymentTypeA9>1
<FirstDepositDate>01/02/2010
<LastDepositDate>31/12/2025
<AmountForRetirementDay>1000
<AdditionalAccumulation>0
<MA10>
<PayerNameA10>Fund
<TaxExemptPayerDeductionFileNumberA10>
<NominalDeductiblePaymentAmountA10>0
<RealDeductiblePaymentAmountA10>0
<MA11>
<PayerNameA11>Fund
<PayerDeductionFileNumberA11>
<PayerTypeCodeA11>1
<PensionConversionDateA11>01/01/2026
<PensionAmountA11>0
<ConvertionAmountBallanceA11>0
"

    <Fact>
    Public Sub StartConvertsTheLinkedInputToXmlAndDeletesIt()
        Dim dir = NewFolder()
        File.WriteAllText(Path.Combine(dir, "Mastar/Data161.Txt"),
            "<PathFileName161>" & dir & "/" & vbCrLf & "<FileName161Txt>Data161Part1.txt" & vbCrLf &
            "<Path161Xml>" & dir & "/" & vbCrLf & "<FileName161Xml>Termination.xml" & vbCrLf)
        File.WriteAllText(Path.Combine(dir, "Data161Part1.txt"), Input161)

        Assert.Equal(1, RunProgram(dir))

        Assert.False(File.Exists(Path.Combine(dir, "Data161Part1.txt")))
        Dim bytes = File.ReadAllBytes(Path.Combine(dir, "Termination.xml"))
        Assert.Equal(AscW("<"c), CInt(bytes(0)))
        Dim doc = XDocument.Load(Path.Combine(dir, "Termination.xml"))
        Assert.Equal("EmploymentTerminationInterface", doc.Root.Name.LocalName)
        Dim employee = doc.Root.Element("InterfaceBody").Element("AddressingEntity").Element("EmployerDetails").Element("EmployeeList").Element("EmployeeDetails")
        Assert.Equal("123456782", employee.Element("EmployeeIdNumber").Value)
        Assert.Equal("dana@example.com", employee.Element("EmployeeContactDetails").Element("EmployeeEmail").Value)
        Assert.Equal("20251231", employee.Element("EmploymentPeriod").Element("EmploymentRetirementDate").Value)
        Assert.Equal("15000", employee.Element("NonConsecutiveWorkPeriods").Element("WorkPeriod").Element("WorkPeriodLastSalary").Value)
        Assert.Equal("0", employee.Element("BudgetaryPension").Element("SalaryForBudgetaryPensionCalculation").Value)
        Assert.Equal("employer@example.com", employee.Parent.Parent.Element("ContactEmail").Value)
        Assert.Equal("20260101", employee.Element("PreRetirementPension").Element("Grant").Element("PensionConversionDate").Value)
    End Sub

    <Fact>
    Public Sub StartWithoutLinkFileShowsItsMessageAndWritesNothing()
        Dim dir = NewFolder()

        Assert.Equal(1, RunProgram(dir))

        Assert.Empty(Directory.GetFiles(dir))
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(dir, "Mastar")))
    End Sub
End Class
