' Holds a fixed table of product parameters plus the values of the currently selected product.
' InitProducts first fills every slot with placeholder values, then, only when the culture name is
' exactly "it-IT" or "en", overwrites slots 0 to 2 with three products and leaves initProd at 3;
' otherwise initProd stays 0. InitProductsMenu must run after it: it labels the first initProd
' entries of Form1's product menu, hides the rest, and copies slot 0 into the curr selection
' variables shown in Form1.
Imports System.IO

Module Products
    'Strutture
    Structure Product
        Dim name As String
        Dim condTerm1 As Single
        Dim condTerm2 As Single
        Dim formato As Single
        Dim specDoc As String
    End Structure
    'Dichiarazioni
    Public Const MaxNumProd = 10
    ''' <summary>
    ''' Resolved from the working directory when the module is first used, so every document path
    ''' depends on where the process was started.
    ''' </summary>
    Private DefaultPathName As String = Directory.GetCurrentDirectory() & "\Allegati"
    ''' <summary>
    ''' The bound is an upper index, so the array has 11 slots (0 to 10).
    ''' </summary>
    Public productList(MaxNumProd) As Product ' puntatore agli elementi di 
    ''' <summary>
    ''' Number of leading slots holding real products; it is 0 or 3 after InitProducts.
    ''' </summary>
    Public initProd As Integer = 0 ' conteggio dei prodotti creati
    'Variabili scelta prodotto corrente
    Public currCondTerm1 = 0.0359
    ''' <summary>
    ''' Declared without a type, these selection fields are Object and take whatever
    ''' InitProductsMenu assigns.
    ''' </summary>
    Public currCondTerm2 = 0.000049615
    Public currFormato = 1
    Public currName = ""
    Public currDoc = ""

    Public Sub InitProducts()
        initProd = 0
        ' UBound is 10, so all 11 slots get placeholders, e.g. slot 5 becomes "Name5".
        For i = 0 To UBound(productList)
            productList(i).name = "Name" & i.ToString()
            productList(i).condTerm1 = 0.03385
            productList(i).condTerm2 = 0.000103
            productList(i).formato = 1
            productList(i).specDoc = DefaultPathName & "\Filename.pdf"
        Next i
        ' The match is exact, so a culture such as "en-US" or "it-CH" takes neither branch and
        ' only placeholders remain.
        If System.Threading.Thread.CurrentThread.CurrentCulture.Name = "it-IT" Then
            productList(0).name = "IT-FLEX C1"
            productList(0).formato = 1
            productList(0).condTerm1 = 0.0359
            productList(0).condTerm2 = 0.000049615
            productList(0).specDoc = DefaultPathName & "\IT-FLEX_it-C1.pdf"
            initProd = initProd + 1
            productList(1).name = "IT-FLEX HF"
            productList(1).formato = 2
            productList(1).condTerm1 = 0.0369
            productList(1).condTerm2 = 0.000085
            productList(1).specDoc = DefaultPathName & "\IT-FLEX_it-HF.pdf"
            initProd = initProd + 1
            productList(2).name = "IT-FLEX AT"
            productList(2).formato = 3
            productList(2).condTerm1 = 0.0361
            productList(2).condTerm2 = 0.000094615
            productList(2).specDoc = DefaultPathName & "\IT-FLEX_it-AT.pdf"
            initProd = initProd + 1
        ElseIf (System.Threading.Thread.CurrentThread.CurrentCulture.Name = "en") Then
            productList(0).name = "IT-FLEX C1"
            productList(0).formato = 1
            productList(0).condTerm1 = 0.0359
            productList(0).condTerm2 = 0.000049615
            productList(0).specDoc = DefaultPathName & "\IT-FLEX_en-C1.pdf"
            initProd = initProd + 1
            productList(1).name = "IT-FLEX HF"
            productList(1).formato = 2
            productList(1).condTerm1 = 0.0369
            productList(1).condTerm2 = 0.000085
            productList(1).specDoc = DefaultPathName & "\IT-FLEX_en-HF.pdf"
            initProd = initProd + 1
            productList(2).name = "IT-FLEX AT"
            productList(2).formato = 3
            productList(2).condTerm1 = 0.0361
            productList(2).condTerm2 = 0.000094615
            productList(2).specDoc = DefaultPathName & "\IT-FLEX_en-AT.pdf"
            initProd = initProd + 1
        End If
    End Sub
    'Poplola i vari menù
    Public Sub InitProductsMenu()
        Dim i As Integer
        ' Assumes the menu has at least ten drop-down items, since Item(i) is indexed directly.
        For i = 0 To initProd - 1
            Form1.ProdottoToolStripMenuItem.DropDownItems.Item(i).Text = productList(i).name
        Next i
        ' With initProd at 3, items 3 to 9 are hidden; with 0, all ten are hidden.
        For i = initProd To 9
            Form1.ProdottoToolStripMenuItem.DropDownItems.Item(i).Visible = False
        Next i
        ' inizializza le variabili di selezione
        currCondTerm1 = productList(0).condTerm1
        ' Slot 0 is copied even when initProd is 0, so the selection then shows "Name0".
        currCondTerm2 = productList(0).condTerm2
        currFormato = productList(0).formato
        currName = productList(0).name
        currDoc = productList(0).specDoc
        Form1.TextBox2_SelProd.Text = currName
        Form1.TextBox2_SelProd.Show()
    End Sub

End Module
