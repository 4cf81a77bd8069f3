' Declares the state of a Windows Forms form in public and private fields, with no methods here.
' The public fields hold person, employer, report-period, bank, employee-count and amount values
' that other code can read or write. The private fields hold a stream reader, font, pen and two
' counters of the kind used for printed output.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports WindowsApplication1.MaasHadpaa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDev102BL
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public StPathfileSend As String
    Public PubFileInDir As String

    ''' <summary>
    ''' A StreamReader, Font and Pen are disposable objects, so whoever creates them must also
    ''' dispose of them.
    ''' </summary>
    Private streamToPrint As StreamReader
    Private drawFont As Font
    Private blackPen As Pen


    ''' <summary>
    ''' Both counters start at zero until code assigns them.
    ''' </summary>
    Private NumRec As Integer
    Private NumPage As Integer


    Public StIdCitizen As String
    Public StFamilyName As String
    Public StPrivateName As String
    Public StBirthDay As String
    Public StGender As String
    Public IntNumDoch As Integer
    Public ShCodDoch As Short
    Public IntYearDoch As Integer
    Public IntMonthDoch As Integer
    Public StExternalBusinesNum As String
    ''' <summary>
    ''' These are Long despite the St prefix, so they hold numbers and keep no leading zeros.
    ''' </summary>
    Public StTikNekuyemDoch As Long
    Public StTikNekuyemMas As Long
    Public StNameMaasikDoch As String
    Public StNumPenkas As String
    ''' <summary>
    ''' Branch and bank codes are Short, so values above 32767 do not fit.
    ''' </summary>
    Public BankAccountHvr As Long
    Public BankBranchHvr As Short
    Public BankNumberHvr As Short

    Public StLastNameSend As String
    Public StFirstNameSend As String
    ''' <summary>
    ''' An Integer holds up to 2,147,483,647, so any nine-digit number fits, but leading zeros are
    ''' dropped.
    ''' </summary>
    Public IntNumIdSend As Integer
    Public StGenderSend As String
    Public DtBirthDaySend As Date
    Public StEmail102Send As String
    Public StCompanyNameSend As String
    Public IntNumTel1Send As Integer
    Public ShKedomet1Send As Short
    Public IntNumTel2Send As Integer
    Public ShKedomet2Send As Short
    ''' <summary>
    ''' The three numbered sets repeat the same counts and amounts, and each unset field reads as
    ''' zero.
    ''' </summary>
    Public IntNumOvdim1 As Integer
    Public IntScrShoalm1 As Integer
    Public IntScrMofhatOvd1 As Integer
    Public IntScrMalHknsaOvd1 As Integer
    Public IntScrMofhatMvd1 As Integer
    Public IntScrMalHknsaMvd1 As Integer
    Public IntDmeBetoah1 As Integer
    Public IntScrAdMofhat1 As Integer
    Public IntNumOvdim2 As Integer
    Public IntScrShoalm2 As Integer
    Public IntScrMofhatOvd2 As Integer
    Public IntScrMalHknsaOvd2 As Integer
    Public IntScrMofhatMvd2 As Integer
    Public IntScrMalHknsaMvd2 As Integer
    Public IntDmeBetoah2 As Integer
    Public IntNumOvdim3 As Integer
    Public IntScrShoalm3 As Integer
    Public IntScrMofhatOvd3 As Integer
    Public IntScrMalHknsaOvd3 As Integer
    Public IntScrMofhatMvd3 As Integer
    Public IntScrMalHknsaMvd3 As Integer
    Public IntDmeBetoah3 As Integer
    ''' <summary>
    ''' A Single keeps about seven significant digits, so 12345678.9 is stored as 12345679.
    ''' </summary>
    Public SngTshlumBfoal102 As Single
    Public StNamePrteOvd As String
    Public StFamilyNameOvd As String
    Public StIdNumOvd As String
    Public StGenderOvd As String
    ''' <summary>
    ''' This is a Date, not a String, despite its St prefix.
    ''' </summary>
    Public StBirthDayOvd As Date
    Public IntNumOvdim612_1 As Integer
    Public IntScrShoalm612_1 As Integer
    Public IntScrPaturOvd612_1 As Integer
    Public IntScrMalHknsaOvd612_1 As Integer
    Public IntDmeBetoah612_1 As Integer
    Public IntNumOvdimNsf612_1 As Integer
    Public IntScrMofhatOvd612_1 As Integer
    Public IntNumOvdim612_2 As Integer
    Public IntScrShoalm612_2 As Integer
    Public IntScrPaturOvd612_2 As Integer
    Public IntDmeBetoah612_2 As Integer
    Public IntZikyDmeBetoah612_3 As Integer
    Public SngTshlumBfoal612 As Single
    Public IntSkarminimumBL As Integer
    Public SngAhuzDmeBetoahHalt As Single
    Public SugDevoah As String
    ''' <summary>
    ''' This is a String despite its Lng prefix.
    ''' </summary>
    Public LngNumTikNikuyimCredit As String
    Public DevoahPayType As String
    Public DevoahReportype As String
    Public TipulBmasakimBform As String

End Class
