' Manages the archive side of the main form: restoring window and scale settings at startup,
' creating, opening, saving and reloading the XML archive, and switching the visible table among
' products, customers, categories and free texts. The current archive is identified by the shared
' fields filePath, fileName and fileExt. NewFileArc, OpenFileArc and SaveFileArc each set them,
' write them to My.Settings, call SetExtControls and rebuild the title, so the grid layout always
' follows the loaded extension. The fileSaved flag links the editing helpers to closing:
' SaveManagement sets it False when any grid row is dirty, and FormClosing then asks to save or
' reloads the file. An archive that has never been named is marked by the pair filePath = mainPath
' and fileName = DEFAULT_NAME, which FileRenamed and RestoreFileArc both test.
Option Strict On
Option Explicit On
Option Infer Off

Partial Public Class FormMain
    Inherits Form

    ''' <summary>
    ''' Window title prefix from the assembly name plus major and minor version only; for example
    ''' version 2.1.5 gives "Name 2.1".
    ''' </summary>
    Private APPLICATION_NAME As String = My.Application.Info.AssemblyName & " " & CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor)
    ''' <summary>
    ''' Five parallel lists indexed by slot constant (0 to 4) and then by scale position; every list
    ''' must hold the same number of entries so one currentScale index is valid in all of them.
    ''' </summary>
    Private scaleParameters(4) As List(Of String)
    ''' <summary>
    ''' Both connections are created with the form but only start delivering data after
    ''' FormMain_Load attaches Receiving to them.
    ''' </summary>
    Private SerialPort As New SerialConnection
    Private NetworkPort As New NetworkConnection

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Connections are closed before any save prompt, so no received data can arrive while the
    ''' dialog is open.
    ''' </summary>
    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        NetworkPort.Disconnect()
        SerialPort.Disconnect()

        ' If the user declines to save, the last stored file is reloaded into the dataset,
        ' discarding the in-memory edits.
        If fileSaved = False Then
            If RequestSave(filePath, fileName, fileExt) = False Then
                RestoreFileArc()
            End If
        End If

        ' Settings are persisted only when the user closes the form, not when Windows or the
        ' application shuts it down.
        If e.CloseReason = CloseReason.UserClosing Then
            ' The size is stored only in the normal state, so a maximized session does not
            ' overwrite the last restored size.
            If Me.WindowState = FormWindowState.Normal Then
                My.Settings.FormSize_Local = Me.Size
            End If
            My.Settings.FormState_Local = Me.WindowState
            My.Settings.EnabledDescriptions = descriptionsEnabled
            My.Settings.Save()
        End If
    End Sub

    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Size = My.Settings.FormSize_Local

        ' A window saved as minimized reopens as normal, so the form is never started hidden in
        ' the taskbar.
        If My.Settings.FormState_Local <> FormWindowState.Minimized Then
            Me.WindowState = My.Settings.FormState_Local
        Else
            Me.WindowState = FormWindowState.Normal
        End If

        descriptionsEnabled = My.Settings.EnabledDescriptions
        ' mainPath and defaultPath must be set before OpenFileArc runs, because it falls back to
        ' defaultPath and NewFileArc uses mainPath as the unnamed-archive marker.
        mainPath = My.Application.Info.DirectoryPath
        defaultPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Ixdezo PC ARC"
        filePath = My.Settings.FilePath
        fileName = My.Settings.FileName
        fileExt = My.Settings.FileExtension

        Dim listScales, listComchannels, listAddresses, listPrograms, listExpansions As List(Of String)

        'carica il file se c'è un'associazione arc2k
        For Each value As String In Environment.GetCommandLineArgs
            ' A file passed on the command line overrides the path stored in settings. The first
            ' argument is the executable itself and does not end with an archive extension; the
            ' first matching file that exists wins.
            If value.EndsWith(LA688_EXT) Or value.EndsWith(WPAN_EXT) Then
                Dim info As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(value)
                If info.Exists = True Then
                    filePath = info.DirectoryName
                    ' Strips the extension to get the bare name, for example "stock.ext" gives
                    ' "stock".
                    fileName = info.Name.Replace(info.Extension, String.Empty)
                    fileExt = info.Extension
                    Exit For
                End If
            End If
        Next

        ' Set before opening the archive because SetExtControls builds the unit weight format from
        ' currentDecimals, giving "N3" at startup.
        currentDecimals = 3

        'carica la tabella dei prodotti
        OpenFileArc(filePath, fileName, fileExt)

        'imposta la modalità di connessione
        connectionMode = My.Settings.ConnectionMode

        'carica il parco bilance
        listScales = New List(Of String)
        listComchannels = New List(Of String)
        listAddresses = New List(Of String)
        listPrograms = New List(Of String)
        listExpansions = New List(Of String)

        ' The loop length comes from ScaleList alone, so the other four setting lists must each
        ' hold at least as many entries.
        For i As Integer = 0 To My.Settings.ScaleList.Count - 1
            listScales.Add(My.Settings.ScaleList(i))
            listComchannels.Add(My.Settings.ComPortList(i))
            listAddresses.Add(My.Settings.AddressList(i))
            listPrograms.Add(My.Settings.ProgramList(i))
            listExpansions.Add(My.Settings.ExpansionList(i))
        Next

        ' The five lists run in parallel and are indexed by scale position: 0 com channel, 1
        ' address, 2 scale name, 3 program, 4 expansion. SetTableDecimals reads the program list
        ' as scaleParameters(SCALE_PRG)(currentScale), so this slot order must stay as it is.
        scaleParameters(SCALE_NAME) = listScales
        scaleParameters(SERIAL) = listComchannels
        scaleParameters(NETWORK) = listAddresses
        scaleParameters(SCALE_PRG) = listPrograms
        scaleParameters(SCALE_EXP) = listExpansions

        currentScale = My.Settings.CurrentScale_Local

        'carica l'elenco delle bilance visualizzate sulla menustrip
        ScaleToolStrip.Items.Clear()
        ScaleToolStrip.Items.AddRange(scaleParameters(SCALE_NAME).ToArray)
        ' Clamps the stored scale index: a value outside 0 to Count - 1 becomes 0. With no scales
        ' configured it becomes -1, which SetTableDecimals checks before indexing the program
        ' list.
        If ScaleToolStrip.Items.Count > 0 Then
            If currentScale < ScaleToolStrip.Items.Count Then
                If currentScale < 0 Then
                    currentScale = 0
                End If
            Else
                currentScale = 0
            End If
            ScaleToolStrip.SelectedIndex = currentScale
        Else
            currentScale = -1
        End If

        'carica la porta tcp
        tcpPort = My.Settings.TcpPort

        ' One handler serves both connections, so Receiving gets data from either the serial or
        ' the network side.
        AddHandler SerialPort.DataReceived, AddressOf Me.Receiving
        AddHandler NetworkPort.DataReceived, AddressOf Me.Receiving

        LblConnectionStatus.Text = String.Empty

        verifyTimeout = 0
    End Sub

    ''' <summary>
    ''' Resets one table to the content of the embedded template resource whose name ends with
    ''' "Nuovo archivio.xml". The table is cleared first, so ReadXml fills it from empty rather than
    ''' merging.
    ''' </summary>
    Private Sub InitializeList(ByVal table As Integer)
        Select Case table
            Case PRODUCT
                DataSetArchive.Products.Clear()
            Case CUSTOMER
                DataSetArchive.Customers.Clear()
            Case CATEGORY
                DataSetArchive.Categories.Clear()
            Case FREETXT
                DataSetArchive.Freetext.Clear()
        End Select

        Try
            Dim resourceNames As String() = GetType(FormMain).Assembly.GetManifestResourceNames
            ' If no resource matches, indexFile stays -1. The stream lookup then throws, and the
            ' catch shows the message, leaving the table empty.
            Dim indexFile As Integer = -1
            For i As Integer = 0 To resourceNames.Length - 1
                If resourceNames(i).EndsWith("Nuovo archivio.xml") = True Then
                    indexFile = i
                    Exit For
                End If
            Next
            Dim file As System.IO.Stream = GetType(FormMain).Assembly.GetManifestResourceStream(resourceNames(indexFile))
            ' Each call opens a fresh stream; the position is reset to the start before reading.
            file.Position = 0

            Select Case table
                Case PRODUCT
                    DataSetArchive.Products.ReadXml(file)
                Case CUSTOMER
                    DataSetArchive.Customers.ReadXml(file)
                Case CATEGORY
                    DataSetArchive.Categories.ReadXml(file)
                Case FREETXT
                    DataSetArchive.Freetext.ReadXml(file)
            End Select
            file.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Any extension other than LA688_EXT, including an empty one, takes the second branch.
    ''' </summary>
    Private Sub SetExtControls(ByVal ext As String)
        ' In this branch the category and customer links are shown. The unit weight column holds a
        ' weight formatted with currentDecimals, and the length limits are wider (12/36/7) than in
        ' the other layout (10/24/3).
        If ext = LA688_EXT Then
            titleExt = "  (LA-688)"

            PnlCategoriesButton.Visible = True
            ReadCategoriesMenuStrip.Visible = True
            WriteCategoriesMenuStrip.Visible = True
            ReadCategoriesToolStrip.Visible = True
            WriteCategoriesToolStrip.Visible = True

            ColumnProductCategoryId.Visible = True
            ColumnProductCategoryIdName.Visible = True
            ColumnProductCustomerId.Visible = True
            ColumnProductCustomerIdName.Visible = True
            ColumnProductPerUnit.Visible = True
            ColumnProductUnitWeight.HeaderText = "Netto ( e )"
            ColumnProductUnitWeight.ToolTipText = "Peso nominale per vendita a corpo"
            ColumnProductUnitWeight.DefaultCellStyle.Format = "N" & currentDecimals.ToString
            ColumnProductUnitWeight.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ColumnProductCode.MaxInputLength = 12
            ColumnProductName.MaxInputLength = 36
            ColumnProductUnitWeight.MaxInputLength = 7

            ColumnCustomerCode.MaxInputLength = 12
            ColumnCustomerName.MaxInputLength = 36
            ColumnCustomerAddress.MaxInputLength = 36
            ColumnCustomerCity.MaxInputLength = 24
            ColumnCustomerIva.MaxInputLength = 16
        Else
            titleExt = "  (WP-AN)"

            PnlCategoriesButton.Visible = False
            ReadCategoriesMenuStrip.Visible = False
            WriteCategoriesMenuStrip.Visible = False
            ReadCategoriesToolStrip.Visible = False
            WriteCategoriesToolStrip.Visible = False

            ColumnProductCategoryId.Visible = False
            ColumnProductCategoryIdName.Visible = False
            ColumnProductCustomerId.Visible = False
            ColumnProductCustomerIdName.Visible = False
            ColumnProductPerUnit.Visible = False
            ' In this layout the same unit weight column is reused as a whole-number day count,
            ' hence "N0", centred, and a 3-character limit.
            ColumnProductUnitWeight.HeaderText = "Lavoraz."
            ColumnProductUnitWeight.ToolTipText = "Giorni di lavorazione prodotto"
            ColumnProductUnitWeight.DefaultCellStyle.Format = "N0"
            ColumnProductUnitWeight.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ColumnProductCode.MaxInputLength = 10
            ColumnProductName.MaxInputLength = 24
            ColumnProductUnitWeight.MaxInputLength = 3

            ColumnCustomerCode.MaxInputLength = 10
            ColumnCustomerName.MaxInputLength = 24
            ColumnCustomerAddress.MaxInputLength = 24
            ColumnCustomerCity.MaxInputLength = 24
            ColumnCustomerIva.MaxInputLength = 16
        End If
    End Sub

    ''' <summary>
    ''' Builds an empty archive from the embedded template for the given extension and marks it as
    ''' saved, since there is nothing yet to lose.
    ''' </summary>
    Private Sub NewFileArc(ByVal ext As String)
        Cursor.Current = Cursors.WaitCursor

        Try
            'imposta le tabelle
            For i As Integer = PRODUCT To FREETXT
                InitializeList(i)
            Next
            ' mainPath with DEFAULT_NAME marks the archive as never named; FileRenamed and
            ' RestoreFileArc test for this pair.
            filePath = mainPath
            fileName = DEFAULT_NAME
            fileExt = ext

            ' The settings path gets a default only when it is empty; the stored file name is left
            ' as it was.
            If My.Settings.FilePath = String.Empty Then
                My.Settings.FilePath = defaultPath
            End If

            My.Settings.FileExtension = fileExt

            'imposta i controlli in funzione dell'estensione
            SetExtControls(fileExt)

            currentTable = PRODUCT
            SelectTable(currentTable)
            Me.Text = " " & APPLICATION_NAME & "  (" & My.Application.Info.Copyright & ")  -  " & fileName & titleExt

            fileSaved = True
        Catch ex As Exception
            MsgBox("Impossibile creare un nuovo file, chiudere e riavviare il programma .    " & vbCrLf & "Se il problema dovesse persistere contattare il fornitore del programma .    ", MsgBoxStyle.Exclamation)
        End Try

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads an archive file into the dataset. A missing directory falls back to defaultPath, which
    ''' is created if needed and stored in settings. A missing or unreadable file falls back to
    ''' NewFileArc, so the form always ends with a usable set of tables.
    ''' </summary>
    Private Sub OpenFileArc(ByVal path As String, ByVal name As String, ByVal ext As String)
        Cursor.Current = Cursors.WaitCursor

        If My.Computer.FileSystem.DirectoryExists(path) = False Then
            path = defaultPath

            If My.Computer.FileSystem.DirectoryExists(path) = False Then
                My.Computer.FileSystem.CreateDirectory(path)
            End If

            My.Settings.FilePath = path
        End If

        Dim file As String = path & "\" & name & ext

        If My.Computer.FileSystem.FileExists(file) = True Then
            Try
                DataSetArchive.Clear()
                ' ReadSchema takes the table layout from the schema written into the file by
                ' SaveFileArc.
                DataSetArchive.ReadXml(file, XmlReadMode.ReadSchema)

                ' The shared fields and settings are updated only after a successful read, so a
                ' failed open never records the bad path.
                filePath = path
                fileName = name
                fileExt = ext

                My.Settings.FilePath = filePath
                My.Settings.FileName = fileName
                My.Settings.FileExtension = fileExt

                'imposta i controlli in funzione dell'estensione
                SetExtControls(fileExt)

                currentTable = PRODUCT
                SelectTable(currentTable)
                Me.Text = " " & APPLICATION_NAME & "  (" & My.Application.Info.Copyright & ")  -  " & fileName & titleExt

                fileSaved = True
            Catch ex As Exception
                MsgBox("Impossibile aprire il file  """ & file & """    . ", MsgBoxStyle.Information)

                NewFileArc(ext)
            End Try
        Else
            NewFileArc(ext)
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True when the archive already has a real name. For the never-named pair it shows the
    ''' save dialog, filtered to the current extension, and returns False whatever the user picks;
    ''' this function itself writes nothing.
    ''' </summary>
    Private Function FileRenamed(ByVal path As String, ByVal name As String) As Boolean
        If path = mainPath And name = DEFAULT_NAME Then
            If fileExt = LA688_EXT Then
                ' The dialog wants the extension without its leading dot, so the first character
                ' of the constant is removed.
                SaveFileDialog.DefaultExt = LA688_EXT.Remove(0, 1)
                SaveFileDialog.Filter = "Archivio Ixdezo LA-688 (*.odcl)|*.odcl"
            Else
                SaveFileDialog.DefaultExt = WPAN_EXT.Remove(0, 1)
                SaveFileDialog.Filter = "Archivio Ixdezo WP-AN (*.odcw)|*.odcw"
            End If


            SaveFileDialog.InitialDirectory = My.Settings.FilePath
            SaveFileDialog.FileName = fileName & fileExt
            SaveFileDialog.ShowDialog()

            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True when the user answers Yes, whether the file was written directly or the save
    ''' dialog was shown instead. Returns False on No, which makes FormClosing reload the stored
    ''' file.
    ''' </summary>
    Private Function RequestSave(ByVal path As String, ByVal name As String, ByVal ext As String) As Boolean
        If MsgBox("L'archivio corrente contiene modifiche non salvate .  Salvare le modifiche ?    ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If FileRenamed(path, name) Then
                SaveFileArc(path & "\" & name & ext)
            End If

            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Writes the whole dataset, with its schema, to the given path and adopts that path as the
    ''' current archive. Any error is shown and leaves fileSaved unchanged.
    ''' </summary>
    Private Sub SaveFileArc(ByVal file As String)
        Cursor.Current = Cursors.WaitCursor

        Try
            ' Validate and EndEdit push the cell and row being edited into the dataset; without
            ' them the last edit would be missing from the written file.
            Me.Validate()

            Select Case currentTable
                Case PRODUCT
                    ProductsBindingSource.EndEdit()
                Case CUSTOMER
                    CustomersBindingSource.EndEdit()
                Case CATEGORY
                    CategoriesBindingSource.EndEdit()
                Case Else
                    FreetextBindingSource.EndEdit()
            End Select

            If My.Computer.FileSystem.FileExists(file) = True Then
                ' An existing file is sent to the recycle bin before writing, so the previous
                ' version can still be recovered from there.
                My.Computer.FileSystem.DeleteFile(file, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            End If

            DataSetArchive.WriteXml(file, XmlWriteMode.WriteSchema)

            ' The path parts are read back from the written file, so saving under another
            ' extension also switches the grid layout through SetExtControls.
            Dim info As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(file)
            filePath = info.DirectoryName
            fileName = info.Name.Replace(info.Extension, String.Empty)
            fileExt = info.Extension

            My.Settings.FilePath = filePath
            My.Settings.FileName = fileName
            My.Settings.FileExtension = fileExt

            'imposta i controlli in funzione dell'estensione
            SetExtControls(fileExt)

            Me.Text = " " & APPLICATION_NAME & "  (" & My.Application.Info.Copyright & ")  -  " & fileName & titleExt

            fileSaved = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reloads the last stored state of the archive, or a fresh template if it was never named,
    ''' then tries to keep each grid at the row it showed before.
    ''' </summary>
    Private Sub RestoreFileArc()
        Dim indexProducts As Integer = ProductsBindingSource.Position
        Dim indexCustomers As Integer = CustomersBindingSource.Position
        Dim indexCategories As Integer = CategoriesBindingSource.Position
        Dim indexFreetext As Integer = FreetextBindingSource.Position

        If filePath = mainPath And fileName = DEFAULT_NAME Then
            NewFileArc(fileExt)
        Else
            OpenFileArc(filePath, fileName, fileExt)
        End If

        ' Positions are reapplied after the reload and the current row is reselected so it is
        ' highlighted. The old index may point to a different row if the reloaded data differs.
        ProductsBindingSource.Position = indexProducts
        If DataGridProducts.CurrentRow IsNot Nothing Then DataGridProducts.CurrentRow.Selected = True

        CustomersBindingSource.Position = indexCustomers
        If DataGridCustomers.CurrentRow IsNot Nothing Then DataGridCustomers.CurrentRow.Selected = True

        CategoriesBindingSource.Position = indexCategories
        If DataGridCategories.CurrentRow IsNot Nothing Then DataGridCategories.CurrentRow.Selected = True

        FreetextBindingSource.Position = indexFreetext
        If DataGridFreetext.CurrentRow IsNot Nothing Then DataGridFreetext.CurrentRow.Selected = True
    End Sub

    ''' <summary>
    ''' Switches the visible group box and restyles the four tab labels. The selected label is bold
    ''' and dark grey, uses its own image (1 to 4) and has no shortcut text; the others get image 0
    ''' and a hand cursor.
    ''' </summary>
    Private Sub SelectTable(ByVal table As Integer)
        If table = PRODUCT Then 'PRODOTTI

            LblProductsButton.BackColor = Color.DarkGray
            LblCustomersButton.BackColor = Color.DimGray
            LblCategoriesButton.BackColor = Color.DimGray
            LblFreetextButton.BackColor = Color.DimGray

            LblProductsButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            LblCustomersButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            LblCategoriesButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            LblFreetextButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

            LblProductsButton.Text = "PRODOTTI"
            LblCustomersButton.Text = "    CLIENTI   F6"
            LblCategoriesButton.Text = "    CATEGORIE   F7"
            LblFreetextButton.Text = "  TESTI LIBERI   F8"

            LblProductsButton.Cursor = Cursors.Default
            LblCustomersButton.Cursor = Cursors.Hand
            LblCategoriesButton.Cursor = Cursors.Hand
            LblFreetextButton.Cursor = Cursors.Hand

            LblProductsButton.Image = ImageListButtons.Images(1)
            LblCustomersButton.Image = ImageListButtons.Images(0)
            LblCategoriesButton.Image = ImageListButtons.Images(0)
            LblFreetextButton.Image = ImageListButtons.Images(0)


            GrbProducts.Visible = True
            GrbCustomers.Visible = False
            GrbCategories.Visible = False
            GrbFreetext.Visible = False

            Me.ActiveControl = LblProductsButton

            currentTable = PRODUCT
        ElseIf table = CUSTOMER Then 'CLIENTI
            LblCustomersButton.BackColor = Color.DarkGray
            LblProductsButton.BackColor = Color.DimGray
            LblCategoriesButton.BackColor = Color.DimGray
            LblFreetextButton.BackColor = Color.DimGray

            LblCustomersButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            LblProductsButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            LblCategoriesButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            LblFreetextButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

            LblCustomersButton.Text = "CLIENTI"
            LblProductsButton.Text = "    PRODOTTI   F5"
            LblCategoriesButton.Text = "    CATEGORIE   F7"
            LblFreetextButton.Text = "  TESTI LIBERI   F8"

            LblCustomersButton.Cursor = Cursors.Default
            LblProductsButton.Cursor = Cursors.Hand
            LblCategoriesButton.Cursor = Cursors.Hand
            LblFreetextButton.Cursor = Cursors.Hand

            LblCustomersButton.Image = ImageListButtons.Images(2)
            LblProductsButton.Image = ImageListButtons.Images(0)
            LblCategoriesButton.Image = ImageListButtons.Images(0)
            LblFreetextButton.Image = ImageListButtons.Images(0)

            GrbCustomers.Visible = True
            GrbProducts.Visible = False
            GrbCategories.Visible = False
            GrbFreetext.Visible = False

            Me.ActiveControl = LblCustomersButton

            currentTable = CUSTOMER
        ElseIf table = CATEGORY And fileExt = LA688_EXT Then 'CATEGORIE
            LblCategoriesButton.BackColor = Color.DarkGray
            LblProductsButton.BackColor = Color.DimGray
            LblCustomersButton.BackColor = Color.DimGray
            LblFreetextButton.BackColor = Color.DimGray

            LblCategoriesButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            LblProductsButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            LblCustomersButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            LblFreetextButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

            LblCategoriesButton.Text = "  CATEGORIE"
            LblProductsButton.Text = "    PRODOTTI   F5"
            LblCustomersButton.Text = "    CLIENTI   F6"
            LblFreetextButton.Text = "  TESTI LIBERI   F8"

            LblCategoriesButton.Cursor = Cursors.Default
            LblProductsButton.Cursor = Cursors.Hand
            LblCustomersButton.Cursor = Cursors.Hand
            LblFreetextButton.Cursor = Cursors.Hand

            LblCategoriesButton.Image = ImageListButtons.Images(3)
            LblProductsButton.Image = ImageListButtons.Images(0)
            LblCustomersButton.Image = ImageListButtons.Images(0)
            LblFreetextButton.Image = ImageListButtons.Images(0)

            GrbCategories.Visible = True
            GrbProducts.Visible = False
            GrbCustomers.Visible = False
            GrbFreetext.Visible = False

            Me.ActiveControl = LblCategoriesButton

            currentTable = CATEGORY
        ElseIf table = FREETXT Then 'TESTI LIBERI
            LblFreetextButton.BackColor = Color.DarkGray
            LblProductsButton.BackColor = Color.DimGray
            LblCustomersButton.BackColor = Color.DimGray
            LblCategoriesButton.BackColor = Color.DimGray

            LblFreetextButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            LblProductsButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            LblCustomersButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            LblCategoriesButton.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

            LblFreetextButton.Text = "   TESTI LIBERI"
            LblProductsButton.Text = "    PRODOTTI   F5"
            LblCustomersButton.Text = "    CLIENTI   F6"
            LblCategoriesButton.Text = "    CATEGORIE   F7"

            LblFreetextButton.Cursor = Cursors.Default
            LblProductsButton.Cursor = Cursors.Hand
            LblCustomersButton.Cursor = Cursors.Hand
            LblCategoriesButton.Cursor = Cursors.Hand

            LblFreetextButton.Image = ImageListButtons.Images(4)
            LblProductsButton.Image = ImageListButtons.Images(0)
            LblCustomersButton.Image = ImageListButtons.Images(0)
            LblCategoriesButton.Image = ImageListButtons.Images(0)

            GrbFreetext.Visible = True
            GrbCategories.Visible = False
            GrbProducts.Visible = False
            GrbCustomers.Visible = False

            Me.ActiveControl = LblFreetextButton

            currentTable = FREETXT
        End If

        ' Clearing both arrow flags stops ScrollManagement from carrying an auto-repeat over into
        ' the newly shown table.
        downPressed = False
        upPressed = False
    End Sub

    ''' <summary>
    ''' Applies a new decimal count to the number formats and does nothing if it equals
    ''' currentDecimals. For example, decimals = 2 sets the formats to "N2" and stores 2.
    ''' </summary>
    Private Sub SetTableDecimals(ByVal decimals As Integer)
        If decimals <> currentDecimals Then
            'Imposta il formato delle decine valore prodotto su tutte le tabelle
            ColumnProductTare.DefaultCellStyle.Format = "N" & decimals.ToString

            'Imposta i formati esclusivi della tabella prodotto LA-688
            If fileExt = LA688_EXT Then
                'Imposta il formato delle decine peso unitario solo nella tabella prodotto LA-688
                ColumnProductUnitWeight.DefaultCellStyle.Format = "N" & decimals.ToString

                'Imposta il formato delle decine prezzo solo se interfacciata con la LA-68801
                If currentScale >= 0 AndAlso scaleParameters(SCALE_PRG)(currentScale) = LA68801 Then
                    ' The price format changes only for LA688_EXT archives when the selected
                    ' scale's program is LA68801. The currentScale >= 0 test with AndAlso prevents
                    ' indexing the list with -1 when no scale is configured.
                    ColumnProductPrice.DefaultCellStyle.Format = "N" & decimals.ToString
                End If
            End If

            currentDecimals = decimals
        End If
    End Sub

    ''' <summary>
    ''' Moves the current row of the visible table while an arrow flag is held and mirrors the
    ''' position into that table's ID box. Its speed depends on how often it is called, because it
    ''' counts calls.
    ''' </summary>
    Private Sub ScrollManagement()
        Dim scroll As Boolean = False
        Dim bindingSrc As BindingSource
        Dim indexId As TextBox

        Select Case currentTable
            Case PRODUCT
                indexId = TxbIdProduct
                bindingSrc = ProductsBindingSource
            Case CUSTOMER
                indexId = TxbIdCustomer
                bindingSrc = CustomersBindingSource
            Case CATEGORY
                indexId = TxbIdCategory
                bindingSrc = CategoriesBindingSource
            Case Else
                indexId = TxbIdFreetext
                bindingSrc = FreetextBindingSource
        End Select

        ' Each call while an arrow flag is set raises the counter, and the move rate speeds up
        ' with it. Above 300 the row moves on every call, above 200 on every 2nd, above 100 on
        ' every 5th, and above 20 on every 8th. At or below 20 it does not move. For example,
        ' calls 101 to 200 move the row 20 times.
        If upPressed = False And downPressed = False Then
            countUpDownPressed = 0
        Else
            countUpDownPressed += 1
            If countUpDownPressed > 300 Then
                scroll = True
            ElseIf countUpDownPressed > 200 Then
                If countUpDownPressed Mod 2 = 0 Then
                    scroll = True
                End If
            ElseIf countUpDownPressed > 100 Then
                If countUpDownPressed Mod 5 = 0 Then
                    scroll = True
                End If
            ElseIf countUpDownPressed > 20 Then
                If countUpDownPressed Mod 8 = 0 Then
                    scroll = True
                End If
            End If

            If scroll Then
                ' If both flags are set, up takes precedence.
                If upPressed Then
                    bindingSrc.MovePrevious()
                Else
                    bindingSrc.MoveNext()
                End If
            End If
        End If

        ' The ID box shows the 1-based position, for example row index 4 shows "5". It is not
        ' overwritten while it has focus, so the user can type an ID into it.
        If Me.ActiveControl IsNot indexId Then
            indexId.Text = (bindingSrc.Position + 1).ToString
        End If
    End Sub

    ''' <summary>
    ''' A dirty current row in any of the four grids marks the archive unsaved. This method never
    ''' sets fileSaved back to True; only New, Open and Save do that.
    ''' </summary>
    Private Sub SaveManagement()
        If DataGridProducts.IsCurrentRowDirty Or DataGridCustomers.IsCurrentRowDirty Or DataGridCategories.IsCurrentRowDirty Or DataGridFreetext.IsCurrentRowDirty Then
            fileSaved = False
        End If

        ' Save and undo are enabled exactly when there are unsaved changes, since undo reloads the
        ' stored file.
        If fileSaved = True Then
            SaveMenuStrip.Enabled = False
            SaveToolStrip.Enabled = False
            UndoMenuStrip.Enabled = False
            UndoToolStrip.Enabled = False
        Else
            SaveMenuStrip.Enabled = True
            SaveToolStrip.Enabled = True
            UndoMenuStrip.Enabled = True
            UndoToolStrip.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Syncs the toggle label and the descriptions column with descriptionsEnabled. The label
    ''' offers the opposite action and is bold when descriptions are off, and the column is editable
    ''' only when they are on.
    ''' </summary>
    Private Sub DescriptionsManagement()
        If descriptionsEnabled Then
            LblDescriptionsEnabled.Text = "Disabilita Descrizioni Aggiuntive"
            LblDescriptionsEnabled.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Regular)
            DataGridProducts.Columns("ColumnProductDescriptions").ReadOnly = False
        Else
            LblDescriptionsEnabled.Text = "Abilita Descrizioni Aggiuntive"
            LblDescriptionsEnabled.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
            DataGridProducts.Columns("ColumnProductDescriptions").ReadOnly = True
        End If
    End Sub
End Class
