Imports System.Reflection

''' <summary>
''' Each test seeds a certificate and takes the value Impresora returns before printing. It passes
''' that value to Impreso afterwards to get the printed text, then checks the text together with the
''' stored state and copy counter.
''' </summary>
<Collection("Interfaz")>
Public Class ImpresionTests

    Private Shared Sub Imprimir(ByVal numero As String)
        With Formas.BaseLANVEVIK
            .DataGrid1.CurrentRowIndex = .tablaLANVEVIK.Rows.IndexOf(.tablaLANVEVIK.Select("[Nº LANVEVIK] = '" & numero & "'")(0))
            ' Asserting that the button is enabled makes a blocked print fail at this point,
            ' rather than letting the click go unnoticed.
            Assert.True(.ButtonImprimir.Enabled)
            .ButtonImprimir.PerformClick()
        End With
    End Sub

    <Fact>
    Public Sub Un_LANVEVIK_de_animales_imprime_su_etiqueta_se_cierra_y_la_copia_lleva_el_contador()
        Reiniciar()
        Validado()
        Certificado("L024010001", "A")
        ' Two animals are inserted directly: an individual one from 4028 with place 15/08/01, and
        ' a lot of 12 from 4005 with no place.
        Sql(Transito, "INSERT INTO DEFENSA_TRANSITO_ANIMAL (CODI_SEDE_SED, NUME_LANVEVIK_TRA, NSECUENCIAL, ESPE_ANIM_ANI, RAZA_ANIM_RAZ, SEXO, NCANTIDAD, EDAD, IDENTIFICACION_INDIVIDUAL, NUMERO_LOTE, CODIGO_PAIS_ORIGEN, CODI_DEPA_ORI, CODI_PROV_ORI, CODI_DIST_ORI, PDA) VALUES " &
            "('024', 'L024010001', 1, '01', '0101', 'H', 1, '2 AÑOS', 'PE-001', '', '4028', '15', '08', '01', '1'), ('024', 'L024010001', 2, '02', '0201', 'M', 12, '1 AÑO', '', 'L-9', '4005', '', '', '', '1')")
        Dim socat = Impresora()
        Ui(Sub()
               Entrar()
               Formas.Login.ButtonLANVEVIK.PerformClick()
               ' The first print of an open certificate asks to close it and marks it CERRADO; the
               ' second print of the same row is a copy, as the two confirmation messages at the
               ' end show.
               Imprimir("L024010001")
               Assert.Equal("CERRADO", Formas.BaseLANVEVIK.tablaLANVEVIK.Rows(0)(1))
               Imprimir("L024010001")
           End Sub)
        Dim etiqueta = Impreso(socat)
        ' Splitting on each PRINT line end gives one piece per printed label; RemoveEmptyEntries
        ' drops the empty piece after the final PRINT, so two prints give exactly two pieces.
        Dim etiquetas = etiqueta.Split({"PRINT" & vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, etiquetas.Length)
        ' Fragments are matched as substrings of the first label. The animal rows shorten species
        ' and sex to three letters and show the id or, for the lot, its quantity 12; the last
        ' fragment is an image header in the form the last test checks.
        For Each linea In {"MA, L024010001", "BARCODE 128 1 1 50 20 748 L024010001", "LANVEVIK: L024010001", "SEDE: LIMA CALLAO", "FECHA: 14/12/2026",
                           "0 275 200 JUAN PEREZ QUISPE", "0 90 225 PROPIETARIO", "0 500 225 40123456", "0 275 290 CARLOS ROJAS DIAZ", "0 245 315 CAMIÓN",
                           "0 170 340 ABC-123", "0 555 340 XYZ-987", "0 240 365 D-555", "0 100 440 ANCON", "0 555 440 A-77", "0 200 465 BENEFICIO", "0 550 465 3",
                           "0 90 515 AREQUIPA", "0 475 515 AREQUIPA", "0 90 540 CAYMA", "0 150 565 CAMAL MUNICIPAL AREQUIPA - CAYMA S/N", "ID. ANIMAL",
                           "0 45 660 BOV", "0 120 660 HOLSTEIN", "0 250 660 HEM", "0 430 660 PE-001", "0 570 660 LIMA",
                           "0 45 690 OVI", "0 250 690 MAC", "0 430 690 12", "0 570 690 BOLIVIA", "EG 3 24 15 30 "}
            Assert.Contains(linea, etiquetas(0))
        Next
        Assert.DoesNotContain("Original", etiquetas(0))
        Assert.Contains("TEXT ARIAL7PT.CPF 0 20 898 Copia 1", etiquetas(1))
        ' COPIAS counts every successful print, the original included, so it reaches 2 while the
        ' copy is labelled Copia 1.
        Assert.Equal("C|2", Valor(Transito, "SELECT FLAG_ESTA_TRA || '|' || COPIAS FROM DEFENSA_TRANSITO"))
        Assert.Equal({"Se CERRARA permanentemente el registro seleccionado y no podra modificarlo...  " & vbCrLf & "¿DESEA CONTINUAR?", "Desea imprimir una copia de este LANVEVIK..." & vbCrLf & "¿DESEA CONTINUAR?"}, Mensajes)
    End Sub

    <Fact>
    Public Sub Un_LANVEVIK_de_productos_imprime_sus_lineas_y_su_origen()
        Reiniciar()
        Validado()
        ' Country 4028 with the origin set to 04/01/03 makes the label print department, province
        ' and district; the lines carry product codes 101 and 102, printed with their names and
        ' units.
        Certificado("L024010002", "P", pais:="4028")
        Sql(Transito, "UPDATE DEFENSA_TRANSITO SET CODI_DEPA_INI = '04', CODI_PROV_INI = '01', CODI_DIST_INI = '03'")
        Sql(Transito, "INSERT INTO DEFENSA_TRANSITO_PRODUCTOS VALUES ('024', 'L024010002', '101', 20, '1'), ('024', 'L024010002', '102', 5, '1')")
        Dim socat = Impresora()
        Ui(Sub()
               Entrar()
               Formas.Login.ButtonLANVEVIK.PerformClick()
               Imprimir("L024010002")
           End Sub)
        Dim etiqueta = Impreso(socat)
        For Each linea In {"0 160 630 LECHE FRESCA", "0 520 630 20", "0 600 630 LT.", "0 160 655 QUESO FRESCO", "0 520 655 5", "0 600 655 KG.",
                           "0 15 680 DPTO:", "0 90 680 AREQUIPA", "0 475 680 AREQUIPA", "0 90 705 CAYMA", "BARCODE 128 1 1 50 20 745 L024010002"}
            Assert.Contains(linea, etiqueta)
        Next
        Assert.Equal("C|1", Valor(Transito, "SELECT FLAG_ESTA_TRA || '|' || COPIAS FROM DEFENSA_TRANSITO"))
    End Sub

    <Fact>
    Public Sub La_copia_de_un_LANVEVIK_anulado_lo_deja_anulado()
        Reiniciar()
        Validado()
        ' The third argument seeds the state N; printing keeps N and still counts one print.
        Certificado("L024010003", "P", "N", "4010")
        Dim socat = Impresora()
        Ui(Sub()
               Entrar()
               Formas.Login.ButtonLANVEVIK.PerformClick()
               Imprimir("L024010003")
           End Sub)
        Assert.Contains("BARCODE 128 1 1 50 20 ", Impreso(socat))
        Assert.Equal("N|1", Valor(Transito, "SELECT FLAG_ESTA_TRA || '|' || COPIAS FROM DEFENSA_TRANSITO"))
    End Sub

    <Fact>
    Public Sub Sin_impresora_el_original_muestra_el_error_y_el_LANVEVIK_sigue_abierto()
        Reiniciar()
        Validado()
        Certificado("L024010004", "P", pais:="4010")
        ' Removing the COM2 file makes printing fail: the error text names SerialPort, the row
        ' stays ABIERTO and the counter stays 0.
        File.Delete(Path.Combine(Carpeta, "COM2"))
        Ui(Sub()
               Entrar()
               Formas.Login.ButtonLANVEVIK.PerformClick()
               Imprimir("L024010004")
               Assert.Equal("ABIERTO", Formas.BaseLANVEVIK.tablaLANVEVIK.Rows(0)(1))
           End Sub)
        Assert.Contains("SerialPort", Mensajes(1))
        Assert.Equal("A|0", Valor(Transito, "SELECT FLAG_ESTA_TRA || '|' || COPIAS FROM DEFENSA_TRANSITO"))
    End Sub

    ''' <summary>One bit a pixel, black set, leftmost first; the header rounds the width up to whole bytes.</summary>
    <Fact>
    Public Sub GetImagePixelsAsHex_codifica_los_pixeles_negros_por_filas()
        Dim hex As String = Nothing
        Ui(Sub()
               ' The method is private, so it is fetched by reflection with the non-public
               ' instance flags.
               Dim metodo = GetType(LANVEVIK.BaseLANVEVIK).GetMethod("GetImagePixelsAsHex", BindingFlags.NonPublic Or BindingFlags.Instance)
               Dim exacta As New Bitmap(8, 2)
               Dim impar As New Bitmap(10, 2)
               For Each imagen In {exacta, impar}
                   Using g = Graphics.FromImage(imagen)
                       g.Clear(Color.White)
                   End Using
               Next
               exacta.SetPixel(0, 0, Color.Black)
               exacta.SetPixel(7, 0, Color.Black)
               ' Gray is expected to print as set: row 1 gives 00010000, hex 10, after row 0's
               ' 10000001, hex 81.
               exacta.SetPixel(3, 1, Color.Gray)
               ' Ten pixels a row: the bits run on into the next row, as the code notes.
               impar.SetPixel(0, 0, Color.Black)
               impar.SetPixel(9, 1, Color.Black)
               ' Invoke returns Object; the two results are joined as text, each already ending in
               ' its own line break.
               hex = metodo.Invoke(Formas.BaseLANVEVIK, {exacta, 15, 30}) & metodo.Invoke(Formas.BaseLANVEVIK, {impar, 47, 70})
           End Sub)
        ' The header fields are width in bytes, height, x and y: 8 pixels give 1 byte, and 10
        ' pixels round up to 2.
        Assert.Equal("EG 1 2 15 30 8110" & vbCrLf & "EG 2 2 47 70 8000" & vbCrLf, hex)
    End Sub

End Class
