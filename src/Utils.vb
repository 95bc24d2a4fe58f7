' Holds the shared state of the program: input limits for range checks, localized error texts, and
' the fonts, columns and selections used to print a report header. SetCulture sets the thread
' culture. LoadErrorString fills the error texts for a language name. ValidateData shows one of
' those texts when a value is out of range, so the texts should be loaded before any check runs.
' PrintHeader reads the current thread culture, currClient, currProject and form labels at print
' time to lay out the top of each page.
Imports System.Drawing.Printing


Module Utils

    Public Enum CalcType
        ''' <summary>
        ''' With no initializer this member takes 0, so 1 to 3 follow on from it.
        ''' </summary>
        CT_None
        CT_TempSuper = 1
        CT_SpessIsol = 2
        CT_Tempo = 3
    End Enum

    ''' <summary>
    ''' The Def constants are start values that lie inside their own limits: 25 is between -10 and
    ''' 70, and -5 is between -100 and 0.
    ''' </summary>
    Public Const DefTempAmb As Single = 25
    Public Const MinTempAmb As Single = -10
    Public Const MaxTempAmb As Single = 70
    ''' <summary>
    ''' Each Min/Max pair is used as an exclusive range by ValidateData, so the limits themselves
    ''' fail: humidity 0 or 100 is rejected, while 0.1 and 99.9 pass.
    ''' </summary>
    Public Const MinUmid As Single = 0
    Public Const MaxUmid As Single = 100
    Public Const MinTempFl As Single = -200
    Public Const MaxTempFl As Single = 200
    Public Const MinDiam As Single = 0
    Public Const MinTempSup As Single = -200
    Public Const MaxTempSup As Single = 200
    Public Const MaxDiam As Single = 500
    Public Const MinAddut As Single = 0
    Public Const MaxAddut As Single = 200
    Public Const MaxSpess As Single = 500
    Public Const MinSpessIs As Single = 0
    Public Const MaxSpessIs As Single = 150
    Public Const MinAddutInt As Single = 0
    Public Const MaxAddutInt As Single = 1001
    Public Const MinLen As Single = 0
    Public Const MaxLen As Single = 500
    Public Const MinArea As Single = 0
    Public Const MaxArea As Single = 500
    Public Const MinTempo As Single = 0
    Public Const MaxTempo As Single = 120
    Public Const MinTempAmbCong As Single = -100
    Public Const MaxTempAmbCong As Single = 0
    Public Const DefTempAmbCong As Single = -5
    Public AllowClose As Boolean

    ''' <summary>
    ''' These texts stay Nothing until LoadErrorString sets them.
    ''' </summary>
    Public ErrorTempAmb As String
    Public ErrorUmid As String
    Public ErrorCaption As String
    Public ErrorSpess As String
    Public ErrorAddut As String
    Public ErrorAddutInt As String
    Public ErrorDiam As String
    Public ErrorTempFl As String
    Public ErrorCalcType As String
    Public ErrorInputTemp As String
    Public ErrorInputSpess As String
    Public ErrorTempSup As String
    Public ErrorLen As String
    Public ErrorArea As String
    Public ErrorTempo As String
    Public ErrorInputTempo As String
    Public ErrorTecSpec As String
    Public ErrorMandParams As String
    Public ErrorNoCust As String
    Public ErrorNoProj As String
    Public ErrorNoProd As String


    Public Sub LoadErrorString(ByVal lan As String)
        ' The match is exact, so a name such as "en-US" or "it" fits neither case and leaves every
        ' text as it was before the call.
        Select Case lan
            Case "it-IT"
                ErrorCaption = "Errore"
                ErrorDiam = "Valore Diametro non valido"
                ErrorSpess = "Valore Spessore non valido"
                ErrorTempAmb = "Valore Temperatura ambiente non valido"
                ErrorTempFl = "Valore Temperatura fluido non valido"
                ErrorTempSup = "Valore Temperatura superficiale non valido"
                ErrorUmid = "Valore Umidita' non valido"
                ErrorCalcType = "Selezionare un tipo di calcolo"
                ErrorInputTemp = "Inserire Temperatura superficiale"
                ErrorInputSpess = "Inserire Spessore isolante"
                ErrorAddut = "Valore Coefficiente di convezione non valido"
                ErrorAddutInt = "Valore Coefficiente di convezione interna non valido"
                ErrorLen = "Valore Lunghezza non valido"
                ErrorArea = "Valore Area non valido"
                ErrorTempo = "Valore Tempo non valido"
                ErrorInputTempo = "Inserire tempo"
                ErrorTecSpec = "Specifiche tecniche non presenti"
                ErrorMandParams = "Inserire tutti i dati"
                ErrorNoCust = "nessun cliente selezionato"
                ErrorNoProj = "nessun progetto selezionato"
                ErrorNoProd = "nessun prodotto selezionato"
            Case "en"
                ErrorCaption = "Error"
                ErrorDiam = "Diameter out of range"
                ErrorSpess = "Thickness out of range"
                ErrorTempAmb = "Ambient Temperature out of range"
                ErrorTempFl = "Fluid Temperature out of range"
                ErrorTempSup = "Surface Temperature out of range"
                ErrorUmid = "Umidity out of range"
                ErrorCalcType = "Calculation Type non selected"
                ErrorInputTemp = "Enter Surface Temperature"
                ErrorInputSpess = "Enter Insulation Thickness"
                ErrorAddut = "Coefficient of Convection out of range"
                ErrorAddutInt = "Coefficient of Internal Convection out of range"
                ErrorLen = "Length out of range"
                ErrorArea = "Area out of range"
                ErrorTempo = "Time out of range"
                ErrorInputTempo = "Enter Time"
                ErrorTecSpec = "Technical Specification document not present"
                ErrorMandParams = "Enter all data"
                ErrorNoCust = "no customer selected"
                ErrorNoProj = "no project selected"
                ErrorNoProd = "no product selected"
        End Select


    End Sub

    ''' <summary>
    ''' Returns True only when MinVal &lt; Data &lt; MaxVal; otherwise it shows ErrorText in a modal
    ''' box and returns False. The caller decides whether to stop.
    ''' </summary>
    Public Function ValidateData(ByVal Data As Single, ByVal MinVal As Single, ByVal MaxVal As Single, ByVal ErrorText As String) As Boolean

        ' For example, ValidateData(0, MinDiam, MaxDiam, ErrorDiam) fails because 0 > 0 is false.
        ' A NaN input fails both comparisons, so it is also rejected.
        If Data > MinVal And Data < MaxVal Then
            Return True
        End If

        ' ErrorCaption is Nothing if LoadErrorString has not run, and the box then has an empty
        ' title.
        MessageBox.Show(ErrorText, ErrorCaption, MessageBoxButtons.OK)
        Return False


    End Function


    ''' <summary>
    ''' PrintHeader prints these as they are, so they should be set before printing.
    ''' </summary>
    Public currClient As String
    Public currProject As String

    ''' <summary>
    ''' These are page coordinates. startBody at 350 lies below the last header row, which
    ''' PrintHeader draws at y 310 (260 + 50).
    ''' </summary>
    Public Const tabRight As Integer = 450
    Public Const tabLeft As Integer = 100
    Public Const startBody As Integer = 350

    ''' <summary>
    ''' These fonts are created once, shared by every printed page, and not disposed here.
    ''' </summary>
    Public ReportTitleFont As New Font("Trebuchet MS", 20)
    Public ReportLabelFont As New Font("Arial", 14)
    Public ReportDataFont As New Font("Arial", 12)

    Public Sub PrintHeader(ByVal e As PrintPageEventArgs)

        ' Each read of the resource makes a new bitmap, so it is released once drawn.
        Using logo As Image = My.Resources.soldarel_logo_
            e.Graphics.DrawImage(logo, tabLeft, 50)
        End Using

        ' tvert moves every header row down by the same amount. Changing it shifts the whole
        ' block, including the date.
        Dim tvert As Integer

        Dim tempstring As String = ""

        tvert = 50

        ' Only the two cultures that SetCulture is expected to set get a date format. Under any
        ' other culture the empty string is drawn, so no date appears.
        If Threading.Thread.CurrentThread.CurrentCulture.Name = "it-IT" Then
            tempstring = String.Format("{0:dd.MM.yyyy}", DateTime.Now)
        ElseIf Threading.Thread.CurrentThread.CurrentCulture.Name = "en" Then
            tempstring = String.Format("{0:yyyy.MM.dd}", DateTime.Now)
        End If
        ' The y position is 100 + tvert, which is 150, so the date sits beside the logo
        ' drawn at y 50.
        e.Graphics.DrawString(tempstring, ReportDataFont, Brushes.Black, 600, 100 + tvert)


        ' Captions go at tabLeft; client, project and product values go in the column at tabRight.
        e.Graphics.DrawString(Form1.Label1.Text, ReportTitleFont, Brushes.Black, tabLeft, 120 + tvert)
        ' Labels are read from the open form instances at print time, so the header follows the
        ' current UI language of those controls.
        e.Graphics.DrawString(dati_cliente.Text, ReportLabelFont, Brushes.Black, tabLeft, 165 + tvert)
        e.Graphics.DrawString(Form1.TextBox4_SelCl_lbl.Text, ReportDataFont, Brushes.Black, tabLeft, 190 + tvert)
        e.Graphics.DrawString(currClient, ReportDataFont, Brushes.Black, tabRight, 190 + tvert)

        e.Graphics.DrawString(Form1.TextBox1_SelProj_lbl.Text, ReportDataFont, Brushes.Black, tabLeft, 210 + tvert)
        e.Graphics.DrawString(currProject, ReportDataFont, Brushes.Black, tabRight, 210 + tvert)

        e.Graphics.DrawString(Form1.TextBox2_SelProd_lbl.Text, ReportLabelFont, Brushes.Black, tabLeft, 240 + tvert)
        ' stampa label nome 
        ' Products.currName is read at print time, so the product current at that moment is
        ' printed, not the one current when printing started.
        e.Graphics.DrawString(Products.currName, ReportDataFont, Brushes.Black, tabRight, 240 + tvert)
        ' The dashed rule at y 310 closes the header. Page content should start at or below
        ' startBody.
        e.Graphics.DrawString("----------------------------------------------------------------", ReportDataFont, Brushes.Black, tabLeft, 260 + tvert)


    End Sub


    ''' <summary>
    ''' Sets both the formatting culture and the UI culture of the calling thread only, so other
    ''' threads keep their own. An unknown name throws, because the CultureInfo constructor rejects
    ''' it. The name passed here is the one that PrintHeader later compares against "it-IT" and
    ''' "en".
    ''' </summary>
    Public Sub SetCulture(ByVal locale_name As String)
        Dim c As New Globalization.CultureInfo(locale_name)
        Threading.Thread.CurrentThread.CurrentUICulture = c
        Threading.Thread.CurrentThread.CurrentCulture = c


    End Sub


End Module
