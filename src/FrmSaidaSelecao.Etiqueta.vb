' Builds label-printer command text for a stock transfer or return label from the form's current
' fields, and sends it to a printer. imprimir_volume assembles the commands into the shared
' lsComando string. It picks one layout for types 1, 2, 3, 5 and 6 and another for type 4. It then
' writes the commands to a text file under the application folder and, if the user agrees, copies
' that file to the path held in sportaImpressora. retorna_numero_etiqueta builds the fixed-width
' QR payload for the first layout, RemoveAcentos strips accents from its text, and EtiquetaModelo1
' appends the same first layout filled with fixed sample values.
Imports System.Threading

Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class FrmSaidaSelecao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tipo is a string but is compared with numbers, so VB converts it at each comparison, and a
    ''' non-numeric value throws there. A value that matches no branch builds no label body, but the
    ''' file and print steps below still run on what lsComando holds. idendereco is used for the
    ''' printed address and also for the output folder and file name. numtransacao and the form's
    ''' text boxes must be filled before calling.
    ''' </summary>
    Public Sub imprimir_volume(idendereco As String,Tipo as string)

        ' tit holds the short code printed in the TipoEnder box and til the title line; both are
        ' untyped and stay Nothing unless a type below assigns them.
        Dim tit
        Dim til

        lsComando = "~JC" & vbCrLf
        ' lsComando is assigned here, not appended to, so text left from an earlier label is
        ' dropped and every label starts with ^XA.
        lsComando = "^XA" & vbCrLf

        Dim dataatual As DateTime = Now

        ' These five types share one layout that differs only in the title and two-letter code
        ' chosen just below.
        If Tipo = 1 Or Tipo = 2 Or Tipo = 3 Or Tipo = 5 Or Tipo = 6 Then ' 1 transação normal 2 transferencia de ressuprimento
            ' 3 transferencia de estorno
            ' 4 devolucao

            If Tipo = 1 Then
                til = "Transferencia Picking (SS)"
                tit = "AP"
            End If

            If Tipo = 2 Then
                til = "Transferencia Pulmao (SSP)"
                tit = "AE"
            End If

            If Tipo = 3 Then
                til = "Transferencia Estorno (SES)"
                tit = "ES"
            End If

            If Tipo = 5 Then
                til = "Transferencia Abastecimento (SA)"
                tit = "SA"
            End If
            If Tipo = 6 Then
                til = "Transferencia Passacao (TP)"
                tit = "TP"
            End If

            ' QR payload for this layout: origin 10, product code, quantity, source address,
            ' destination address and transaction number, joined as zero-padded fields.
            Dim codigobarras = retorna_numero_etiqueta(10, txt_codprod.Text, txt_qtsaida.Text, txt_idendereco_saida.Text, idendereco, numtransacao)

            ' ^CI28 switches the printer's character set to UTF-8 for the fields that follow it.
            lsComando = lsComando & "^CI28" & vbCrLf

            lsComando = lsComando & "^CF0,150" & vbCrLf
            ' Embedded compressed graphic placed at 20,120; its header states the data sizes, so
            ' the data must be kept intact as one block.
            lsComando = lsComando & "^FO20,120^GFA,2475,2475,9,L07K01E003EI0180FC01C07F803EI0181DE01C0FFC03EI01838601C0FFE03EI01030201C0FBE03EI01830301C1E1E03EI01860301C1E0E03EI01CE0301C3C0E03EJ0FC0301C3C0E03EJ0780601FFC0E03EP0FF80E03EP0FF00E03EP03E01E03EI018002L0603EI018002N03EI018302N03E:I018302I0FFC003EI018302003IF003EI018302007IF803EI01IFE00JFC03EI01IFE01F003E03EO01E001E03EO01CI0E03E : M0201CI0E03EI01JF01CI0E03EI01IF001E001E03EI01EJ01F803E03EJ038J0JFC03EK0FJ07IF803EK03CI03IF003EL07J0FFC003EL07O03EK03EO03EK0FP03EJ03CP03EI01EL0FFC003EI01FFJ03IF003EI01JF007IF803EM06007IFC03EP0F807C03EO01F001E03EO01E001E03EO01CI0E03EI01IF801CI0E03EI01IFC01CI0E03EM0E01CI0E03EM0601CI0E03EM0301JFE03E : M0201JFE03EM06N03EI01IFCN03EI01IF8N03ET0603ES03E03ER01FE03ER0FFE03EK01FEI07FF803EI0101FE003FFE003EI01800601FFCE003EI01800301FE0E003EI01800301F00E003EI01800301FC0E003EI01800301FF8E003EI018006003FFE003EJ0C006I07FF003EJ0E00EJ0FFE03EJ0783CJ01FE03EJ03FF8K03E03EK0FCM0603EV03E : I01800201JFE03EI01830201JFE03E : I018302J01FE03EI018302J01F803EI018302J07E003EI018302I01FC003EI01IFEI03FI03EI01IFEI0FEI03EP03F8I03EP07EJ03EO01FE00203EM0201JFE03E : M02N03E : I01I06N03EI01IFEI0FFC003EI01I02003IF003EP07IF803EP0JFC03EP0F807E03EO01E001E03EO01CI0E03E : M0201CI0E03EI01800201E001E03EI01830201F803E03EI01830200JFC03EI018302007IF803EI018302003IF003EI018302I0FFE003EI018306N03EI01IFEN03E : V03EO01JFE03E : V03E : L0FC018I0E03EI0181FE01CI0E03EI01818601CI0E03EI01830601CI0E03EI01030301CI0E03EI01870301CI0E03EI01860301CI0E03EJ0FE0301EI0E03EJ0FC0201E001E03EM0200F803E03EP0JFC03EP07IF803EM03003IF003EL01EI0FFE003EL0FCI01EI03EK07FO03EJ03E2O03EI01F03O03EI01C03001CI0E03EI01F03001C1C0E03EJ07E3001C1C0E03EK0FF001C1C0E03EK01F801C1C0E03EL03E01C1C0E03EM0301C1C0E03EI018J01C1C0E03EI018J01JFE03E : I01IFE01JFE03EI01IFEN03EI018Q03E : I018O0E03E : T0E03E : I01IF8L0E03EI01IFC01JFE03EM0E01JFE03EM0601JFE03EM0301JFE03EM03N03E : M02N03EM06L0E03EI01IFC01CI0E03EI01IF801C1C0E03EO01C1C0E03E : J0100201C1C0E03EJ07E0E01JFE03EJ0FF1C01JFE03EI01C37801JFE03EI0181E001JFE03EI0181CO03EI01R03EI018Q03EI01IFEN03EI01IFEJ03F003EO01C07FC03EO01C0FFC03EO01C0FFE03EO01C1F1E03EI018J01C1E0E03EI0183I01C1C0E03EI0183I01C3C0E03EI0183I01E7C0E03EI0183I01FF80E03EI0183J0FF80E03EI01IFE007F00E03EI01JFI0800E03E,: M07FE, L0KF, K03LF, K0MFC, J03NF8, J07NFE, 2I0PF8, 3I0PFC, 3801OF3F, 3C01OF0FC, 30.0OF03E, 3.0F81OF00F, 3.0FC1OF00F8, 3.0FE1OF00FC, 2.0FF1IF8M0FC, 3.0FF1IFN0FE, 1.0FF9FFEN0FE, 1.0FFDFFEM01FF, 1BFDFFCM01FF, 0FFCFFCM03FF, 1.0FFEFF8M07FF, 0FFEFF8M0IF, 77C7FM03IF, 1BC7RF, 7SFE, I0JFM03FE, I063FFN0FE, I023FEN0FE, I073FEN07E, I0IFCN07E, 17.0FFCN07E, 17.0FF8N0FE, 3IFO0FF, 1NFI01FF, 1MFEI07FF, 3MF8I0IF, 37KFEI03IF, 77KF8I0JF, 7KFEI03JF, 7KF8I0JFE, 7JFEI03JFE, 7JF8I0KFC, 7JF8003KFC, 7JFN078, 5DFFEM01F, 1IFEM03E, 1IFEM0FC, I0EFFEL03F, I0JFL0FE, I07IFK03F8, I03BFFCJ0FE, I01OF8, I01DMFC, J0MFE, J07LF, J03787FE, K0F8, K078, K01C, L04,,: ^FS" & vbCrLf
            lsComando = lsComando & "^CF0,25" & vbCrLf
            ' A 150-wide box with border thickness 40 prints as a solid bar, and ^FR on the next
            ' field prints NumTrans reversed so it shows light on that bar.
            lsComando = lsComando & "^FO86,30^GB150,5,40^FS" & vbCrLf
            lsComando = lsComando & "^FO110,40^FR^FDNumTrans^FS" & vbCrLf
            lsComando = lsComando & "^FO87,30^GB150,165,4^FS" & vbCrLf
            lsComando = lsComando & "^FO110,72" & vbCrLf
            ' ^BQN starts a QR code at the position set just above, and the following field data
            ' carries the payload from retorna_numero_etiqueta.
            lsComando = lsComando & "^BQN,4,4" & vbCrLf
            lsComando = lsComando & String.Format("^FD   {0}^FS", codigobarras) & vbCrLf

            lsComando = lsComando & "^CF0,25" & vbCrLf
            lsComando = lsComando & "^FO245,30^FD" & til & "^FS" & vbCrLf
            ' Now is turned into text with the current culture's date and time format.
            lsComando = lsComando & "^FO245,60^FD" & Now & "^FS" & vbCrLf
            lsComando = lsComando & "^CF0,80" & vbCrLf
            lsComando = lsComando & "^FO245,90^FD" & txt_codprod.Text & "^FS" & vbCrLf
            lsComando = lsComando & "^CF0,35" & vbCrLf

            ' Descriptions longer than 43 characters keep only their first 43, so a 50-character
            ' description loses its last 7. Shorter ones print whole, and accents are removed
            ' either way.
            If txt_descricao_produto.Text.Length > 43 Then
                lsComando = lsComando & "^FO245,160^FD" & RemoveAcentos(txt_descricao_produto.Text.Substring(0, 43)) & "^FS" & vbCrLf
            Else
                lsComando = lsComando & "^FO245,160^FD" & RemoveAcentos(txt_descricao_produto.Text) & "^FS" & vbCrLf
            End If
            lsComando = lsComando & "^FO235,191^GB510,1,4^FS" & vbCrLf
            lsComando = lsComando & "^CF0,20" & vbCrLf
            ' The operator name is de-accented like the description, while the transaction number
            ' is printed as it is.
            lsComando = lsComando & "^FO245,205^FDOp.: " & RemoveAcentos(lbloperador.Text) & "^FS" & vbCrLf
            lsComando = lsComando & "^FO245,230^FDTransação: " & numtransacao & "^FS" & vbCrLf
            lsComando = lsComando & "^CF0,80" & vbCrLf
            lsComando = lsComando & "^FO245,260^FDQtde: " & txt_qtsaida.Text & "^FS" & vbCrLf
            lsComando = lsComando & "^CF0,25" & vbCrLf
            ' Column headings for the address parts; the text from retorna_endereco is printed as
            ' one field beneath them.
            lsComando = lsComando & "^FO250,350^FDDep^FS" & vbCrLf
            lsComando = lsComando & "^FO350,350^FDRua^FS" & vbCrLf
            lsComando = lsComando & "^FO455,350^FDPredio^FS" & vbCrLf
            lsComando = lsComando & "^FO560,350^FDNivel^FS" & vbCrLf
            lsComando = lsComando & "^FO655,350^FDApto^FS" & vbCrLf
            lsComando = lsComando & "^CF0,55" & vbCrLf
            lsComando = lsComando & "^FO245,390^FD" & retorna_endereco(idendereco) & "^FS" & vbCrLf
            lsComando = lsComando & "^CF0,25" & vbCrLf
            ' A second bar with reversed heading, like the NumTrans block, labels the box where
            ' tit is printed large and reversed.
            lsComando = lsComando & "^FO86,285^GB150,5,40^FS" & vbCrLf
            lsComando = lsComando & "^FO110,295^FR^FDTipoEnder^FS" & vbCrLf
            lsComando = lsComando & "^CF0,90" & vbCrLf
            lsComando = lsComando & "^FO115,350^FR^FD" & tit & "^FS" & vbCrLf
            lsComando = lsComando & "^FO87,285^GB150,165,4^FS" & vbCrLf
            lsComando = lsComando & "^FO235,446^GB510,1,4^FS" & vbCrLf
            lsComando = lsComando & "^XZ" & vbCrLf
        End If

        ' Type 4 is a return label with its own layout that appends to the ^XA already in
        ' lsComando. tit is never assigned for this type, so the QR payload below is just
        ' numtransacao.
        If Tipo = 4 Then

            ' Same embedded graphic as the first layout, placed higher at 20,60.
            lsComando = lsComando & "^FO20,60^GFA,2475,2475,9,L07K01E003EI0180FC01C07F803EI0181DE01C0FFC03EI01838601C0FFE03EI01030201C0FBE03EI01830301C1E1E03EI01860301C1E0E03EI01CE0301C3C0E03EJ0FC0301C3C0E03EJ0780601FFC0E03EP0FF80E03EP0FF00E03EP03E01E03EI018002L0603EI018002N03EI018302N03E:I018302I0FFC003EI018302003IF003EI018302007IF803EI01IFE00JFC03EI01IFE01F003E03EO01E001E03EO01CI0E03E::M0201CI0E03EI01JF01CI0E03EI01IF001E001E03EI01EJ01F803E03EJ038J0JFC03EK0FJ07IF803EK03CI03IF003EL07J0FFC003EL07O03EK03EO03EK0FP03EJ03CP03EI01EL0FFC003EI01FFJ03IF003EI01JF007IF803EM06007IFC03EP0F807C03EO01F001E03EO01E001E03EO01CI0E03EI01IF801CI0E03EI01IFC01CI0E03EM0E01CI0E03EM0601CI0E03EM0301JFE03E::M0201JFE03EM06N03EI01IFCN03EI01IF8N03ET0603ES03E03ER01FE03ER0FFE03EK01FEI07FF803EI0101FE003FFE003EI01800601FFCE003EI01800301FE0E003EI01800301F00E003EI01800301FC0E003EI01800301FF8E003EI018006003FFE003EJ0C006I07FF003EJ0E00EJ0FFE03EJ0783CJ01FE03EJ03FF8K03E03EK0FCM0603EV03E::I01800201JFE03EI01830201JFE03E:I018302J01FE03EI018302J01F803EI018302J07E003EI018302I01FC003EI01IFEI03FI03EI01IFEI0FEI03EP03F8I03EP07EJ03EO01FE00203EM0201JFE03E::M02N03E::I01I06N03EI01IFEI0FFC003EI01I02003IF003EP07IF803EP0JFC03EP0F807E03EO01E001E03EO01CI0E03E:::M0201CI0E03EI01800201E001E03EI01830201F803E03EI01830200JFC03EI018302007IF803EI018302003IF003EI018302I0FFE003EI018306N03EI01IFEN03E:V03EO01JFE03E:::V03E:::L0FC018I0E03EI0181FE01CI0E03EI01818601CI0E03EI01830601CI0E03EI01030301CI0E03EI01870301CI0E03EI01860301CI0E03EJ0FE0301EI0E03EJ0FC0201E001E03EM0200F803E03EP0JFC03EP07IF803EM03003IF003EL01EI0FFE003EL0FCI01EI03EK07FO03EJ03E2O03EI01F03O03EI01C03001CI0E03EI01F03001C1C0E03EJ07E3001C1C0E03EK0FF001C1C0E03EK01F801C1C0E03EL03E01C1C0E03EM0301C1C0E03EI018J01C1C0E03EI018J01JFE03E::I01IFE01JFE03EI01IFEN03EI018Q03E:I018O0E03E::T0E03E::I01IF8L0E03EI01IFC01JFE03EM0E01JFE03EM0601JFE03EM0301JFE03EM03N03E:M02N03EM06L0E03EI01IFC01CI0E03EI01IF801C1C0E03EO01C1C0E03E:::J0100201C1C0E03EJ07E0E01JFE03EJ0FF1C01JFE03EI01C37801JFE03EI0181E001JFE03EI0181CO03EI01R03EI018Q03EI01IFEN03EI01IFEJ03F003EO01C07FC03EO01C0FFC03EO01C0FFE03EO01C1F1E03EI018J01C1E0E03EI0183I01C1C0E03EI0183I01C3C0E03EI0183I01E7C0E03EI0183I01FF80E03EI0183J0FF80E03EI01IFE007F00E03EI01JFI0800E03E,:::::::::::M07FE,L0KF,K03LF,K0MFC,J03NF8,J07NFE,2I0PF8,3I0PFC,3801OF3F,3C01OF0FC,3E01OF03E,3F81OF00F,3FC1OF00F8,3FE1OF00FC,2FF1IF8M0FC,3FF1IFN0FE,1FF9FFEN0FE,1FFDFFEM01FF,1BFDFFCM01FF,0FFCFFCM03FF,1FFEFF8M07FF,0FFEFF8M0IF,077C7FM03IF,01BC7RF,007SFE,I0JFM03FE,I063FFN0FE,I023FEN0FE,I073FEN07E,I0IFCN07E,0017FFCN07E,0017FF8N0FE,003IFO0FF,001NFI01FF,001MFEI07FF,003MF8I0IF,0037KFEI03IF,0077KF8I0JF,007KFEI03JF,007KF8I0JFE,007JFEI03JFE,007JF8I0KFC,007JF8003KFC,007JFN078,005DFFEM01F,001IFEM03E,001IFEM0FC,I0EFFEL03F,I0JFL0FE,I07IFK03F8,I03BFFCJ0FE,I01OF8,I01DMFC,J0MFE,J07LF,J03787FE,K0F8,K078,K01C,L04,,:^FS" & vbCrLf
            lsComando = lsComando & "^FO105,150^GB150,5,40^FS" & vbCrLf
            lsComando = lsComando & "^FO130,165^ADN,15,10^FR^FDNumTrans^FS" & vbCrLf
            lsComando = lsComando & "^FO105,190^GB150,170,3^FS" & vbCrLf
            lsComando = lsComando & "^FO127,190" & vbCrLf
            lsComando = lsComando & "^BQN,4,4" & vbCrLf
            lsComando = lsComando & String.Format("^FD   {0}^FS", tit & numtransacao) & vbCrLf
            lsComando = lsComando & "^CF0,50" & vbCrLf
            lsComando = lsComando & "^CF0,40" & vbCrLf
            lsComando = lsComando & "^CFA,80" & vbCrLf
            ' This character set switch comes after the QR field, so it applies to the text fields
            ' below, including the accented DEVOLUÇÃO and Endereço.
            lsComando = lsComando & "^CI28" & vbCrLf
            lsComando = lsComando & "^FO105,30^GB1,410,3^FS" & vbCrLf
            lsComando = lsComando & "^FO260,30^ADN,8,12^FD^FS" & vbCrLf
            lsComando = lsComando & "^FO260,20^ADN,12,12^FD" & Now & "^FS" & vbCrLf
            lsComando = lsComando & "^FO255,50^GB540,5,40^FS" & vbCrLf
            lsComando = lsComando & "^FO265,60^ADN,15,10^FR^FDCodProd^FS" & vbCrLf
            lsComando = lsComando & "^FO255,80^GB540,120,3^FS" & vbCrLf

            ' Product code, description, barcode text, operator and quantity are taken straight
            ' from the form, with no accent removal or truncation, unlike the first layout.
            lsComando = lsComando & "^FO270,100^ADN,80,40^FR^FD" & Me.txt_codprod.Text & "^FS" & vbCrLf
            lsComando = lsComando & "^FO550,20^ADN,50,36^FR^FD^FS" & vbCrLf
            lsComando = lsComando & "^FO270,175^ADN,10,12^FD" & Me.txt_descricao_produto.Text & "^FS" & vbCrLf
            ' A 30 by 30 box, with an X printed at 254,217, shows the DEVOLUÇÃO option as ticked.
            lsComando = lsComando & "^FO250,210^GB30,30,3^FS" & vbCrLf
            lsComando = lsComando & "^FO290,218^ADN,10,12^FDDEVOLUÇÃO^FS" & vbCrLf
            lsComando = lsComando & "^FO255,260^ADN,10,10^FR^FDPré-Compra^FS" & vbCrLf
            lsComando = lsComando & "^FO255,295^ADN,50,20^FR^FD" & Me.lbl_codbarras.Text & "^FS" & vbCrLf
            lsComando = lsComando & "^FO530,295^ADN,50,20^FR^FD" & Me.txt_operador.Text & "^FS" & vbCrLf
            lsComando = lsComando & "^FO680,295^ADN,50,20^FR^FD" & Me.txt_qtsaida.Text & "^FS" & vbCrLf
            lsComando = lsComando & "^FO254,217^ADN,26,20^FR^FDX^FS" & vbCrLf

            lsComando = lsComando & "^CFA,15" & vbCrLf
            ' Two outlined boxes titled Operador and Quantidade frame the values printed at
            ' 530,295 and 680,295.
            lsComando = lsComando & "^FO500,250^GB140,110,3^FS" & vbCrLf
            lsComando = lsComando & "^FO510,260^FDOperador^FS" & vbCrLf

            lsComando = lsComando & "^CFA,15" & vbCrLf
            lsComando = lsComando & "^FO650,250^GB140,110,3^FS" & vbCrLf
            lsComando = lsComando & "^FO660,260^FDQuantidade^FS" & vbCrLf


            lsComando = lsComando & "^FO265,380^ADN,15,10^FR^FDEndereço^FS" & vbCrLf
            lsComando = lsComando & "^FO265,410^ADN,30,20^FR^FD" & retorna_endereco(idendereco) & "^FS" & vbCrLf
            lsComando = lsComando & "^FO255,370^GB540,80,3^FS" & vbCrLf
            ' ^PQ001,0,0,Y asks for one copy of this label; the first layout sets no quantity.
            lsComando = lsComando & "^PQ001,0,0,Y" & vbCrLf
            lsComando = lsComando & "^XZ" & vbCrLf

        End If

        ' Each destination address gets its own folder under impressao\carregamentos in the
        ' application folder, created on first use; CreateDirectory also creates any missing
        ' parent folders.
        If Directory.Exists(Application.StartupPath & "\impressao\carregamentos\" & idendereco) Then
        Else
            Directory.CreateDirectory(Application.StartupPath & "\impressao\carregamentos\" & idendereco)
        End If

        ' The Passacao/ImprimirEtiqueta INI key defaults to SIM and is compared after
        ' upper-casing, so sim also counts. Any other value skips the file and printing and only
        ' shows the destination address.
        Dim imprimirnovaetiqueta As String = LeArquivoINI(nome_arquivo_ini, "Passacao", "ImprimirEtiqueta", "SIM")
        If imprimirnovaetiqueta.ToUpper = "SIM" Then

            ' For idendereco 123 the path is <startup>\impressao\carregamentos\123\123.txt, so a
            ' new label for the same address replaces the previous file.
            Dim strnomearquivo As String = Application.StartupPath & "\impressao\carregamentos\" & idendereco & "\" & idendereco & ".txt"

            Dim cronometro = Stopwatch.StartNew()

            ' Deleting first makes the append-mode writer below start from an empty file;
            ' File.Delete does not throw when the file is absent, and the folder exists after the
            ' step above.
            IO.File.Delete(strnomearquivo)

            Using writer As New StreamWriter(strnomearquivo, True)
                ' WriteLine adds one more line break after the commands' own trailing vbCrLf.
                writer.WriteLine(lsComando)
            End Using

            ' Reads the default printer's name and falls back to an empty string if that throws.
            Dim printerSetting2 = New PrinterSettings()

            Dim pred As String
            Try
                pred = printerSetting2.PrinterName
            Catch ex As Exception
                pred = ""
            End Try

            ' The file is already written when this prompt appears, so it stays on disk even if
            ' the user declines. The default button is No, so pressing Enter does not print.
            Dim UsrRes As DialogResult = MessageBox.Show("Gostaria de fazer a Impressão da Etiqueta?", "C O N F I R M A Ç Ã O", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If UsrRes = DialogResult.Cancel Then
                Exit Sub
            ElseIf UsrRes = DialogResult.No Then

            ElseIf UsrRes = DialogResult.Yes Then

                ' Printing works by copying the command file to the path in sportaImpressora,
                ' overwriting anything there, so the raw commands reach whatever port or share
                ' that path names.
                IO.File.Copy(strnomearquivo, sportaImpressora, True)

                ' Blocks the UI thread for half a second after the copy, then DoEvents lets
                ' pending window messages run.
                Thread.Sleep(500)

                cronometro.Stop()

                Application.DoEvents()

                ' This is added after the copy, so the quantity command is not in the file already
                ' sent; it stays in lsComando until the next imprimir_volume call resets it.
                lsComando = lsComando & "^PQ1,0,1,Y" & vbCrLf

            End If
        Else
            ' Shown when label printing is turned off in the INI file; it names the address
            ' through retorna_endereco.
            MsgBox("Atenção enviado para: " & retorna_endereco(idendereco))
        End If
    End Sub

    ''' <summary>
    ''' Joins the six parts as zero-padded fields of 2, 6, 6, 6, 6 and 16 characters, 42 in all.
    ''' PadLeft never shortens, so a longer part widens the result and shifts every later field.
    ''' Example: origem 10, codprod 9, quantidade 1, endOrigem 123, endDestino 45 and transacao
    ''' 11071 give 10, 000009, 000001, 000123, 000045 and 0000000000011071, joined with no
    ''' separators.
    ''' </summary>
    Function retorna_numero_etiqueta(origem As String, codprod As String, quantidade As String, endOrigem As String, endDestino As String, transacao As String)

        Return origem.PadLeft(2, "0") & codprod.PadLeft(6, "0") & quantidade.PadLeft(6, "0") & endOrigem.PadLeft(6, "0") & endDestino.PadLeft(6, "0") & transacao.PadLeft(16, "0")
    End Function

    ''' <summary>
    ''' Appends the first layout with fixed sample product, address and QR values instead of form
    ''' data. Unlike imprimir_volume, it appends to lsComando without clearing it. It also adds ^MTT
    ''' and ^MNY, which select thermal-transfer printing and gap-sensed media.
    ''' </summary>
    Sub EtiquetaModelo1()

        lsComando = lsComando & "^XA" & vbCrLf
        lsComando = lsComando & "^MTT" & vbCrLf
        lsComando = lsComando & "^MNY" & vbCrLf

        lsComando = lsComando & "^CI28" & vbCrLf

        lsComando = lsComando & "^CF0,150" & vbCrLf


        lsComando = lsComando & "^FO20,120^GFA,2475,2475,9,L07K01E003EI0180FC01C07F803EI0181DE01C0FFC03EI01838601C0FFE03EI01030201C0FBE03EI01830301C1E1E03EI01860301C1E0E03EI01CE0301C3C0E03EJ0FC0301C3C0E03EJ0780601FFC0E03EP0FF80E03EP0FF00E03EP03E01E03EI018002L0603EI018002N03EI018302N03E:I018302I0FFC003EI018302003IF003EI018302007IF803EI01IFE00JFC03EI01IFE01F003E03EO01E001E03EO01CI0E03E : M0201CI0E03EI01JF01CI0E03EI01IF001E001E03EI01EJ01F803E03EJ038J0JFC03EK0FJ07IF803EK03CI03IF003EL07J0FFC003EL07O03EK03EO03EK0FP03EJ03CP03EI01EL0FFC003EI01FFJ03IF003EI01JF007IF803EM06007IFC03EP0F807C03EO01F001E03EO01E001E03EO01CI0E03EI01IF801CI0E03EI01IFC01CI0E03EM0E01CI0E03EM0601CI0E03EM0301JFE03E : M0201JFE03EM06N03EI01IFCN03EI01IF8N03ET0603ES03E03ER01FE03ER0FFE03EK01FEI07FF803EI0101FE003FFE003EI01800601FFCE003EI01800301FE0E003EI01800301F00E003EI01800301FC0E003EI01800301FF8E003EI018006003FFE003EJ0C006I07FF003EJ0E00EJ0FFE03EJ0783CJ01FE03EJ03FF8K03E03EK0FCM0603EV03E : I01800201JFE03EI01830201JFE03E : I018302J01FE03EI018302J01F803EI018302J07E003EI018302I01FC003EI01IFEI03FI03EI01IFEI0FEI03EP03F8I03EP07EJ03EO01FE00203EM0201JFE03E : M02N03E : I01I06N03EI01IFEI0FFC003EI01I02003IF003EP07IF803EP0JFC03EP0F807E03EO01E001E03EO01CI0E03E : M0201CI0E03EI01800201E001E03EI01830201F803E03EI01830200JFC03EI018302007IF803EI018302003IF003EI018302I0FFE003EI018306N03EI01IFEN03E : V03EO01JFE03E : V03E : L0FC018I0E03EI0181FE01CI0E03EI01818601CI0E03EI01830601CI0E03EI01030301CI0E03EI01870301CI0E03EI01860301CI0E03EJ0FE0301EI0E03EJ0FC0201E001E03EM0200F803E03EP0JFC03EP07IF803EM03003IF003EL01EI0FFE003EL0FCI01EI03EK07FO03EJ03E2O03EI01F03O03EI01C03001CI0E03EI01F03001C1C0E03EJ07E3001C1C0E03EK0FF001C1C0E03EK01F801C1C0E03EL03E01C1C0E03EM0301C1C0E03EI018J01C1C0E03EI018J01JFE03E : I01IFE01JFE03EI01IFEN03EI018Q03E : I018O0E03E : T0E03E : I01IF8L0E03EI01IFC01JFE03EM0E01JFE03EM0601JFE03EM0301JFE03EM03N03E : M02N03EM06L0E03EI01IFC01CI0E03EI01IF801C1C0E03EO01C1C0E03E : J0100201C1C0E03EJ07E0E01JFE03EJ0FF1C01JFE03EI01C37801JFE03EI0181E001JFE03EI0181CO03EI01R03EI018Q03EI01IFEN03EI01IFEJ03F003EO01C07FC03EO01C0FFC03EO01C0FFE03EO01C1F1E03EI018J01C1E0E03EI0183I01C1C0E03EI0183I01C3C0E03EI0183I01E7C0E03EI0183I01FF80E03EI0183J0FF80E03EI01IFE007F00E03EI01JFI0800E03E,: M07FE, L0KF, K03LF, K0MFC, J03NF8, J07NFE, 2I0PF8, 3I0PFC, 3801OF3F, 3C01OF0FC, 30.0OF03E, 3.0F81OF00F, 3.0FC1OF00F8, 3.0FE1OF00FC, 2.0FF1IF8M0FC, 3.0FF1IFN0FE, 1.0FF9FFEN0FE, 1.0FFDFFEM01FF, 1BFDFFCM01FF, 0FFCFFCM03FF, 1.0FFEFF8M07FF, 0FFEFF8M0IF, 77C7FM03IF, 1BC7RF, 7SFE, I0JFM03FE, I063FFN0FE, I023FEN0FE, I073FEN07E, I0IFCN07E, 17.0FFCN07E, 17.0FF8N0FE, 3IFO0FF, 1NFI01FF, 1MFEI07FF, 3MF8I0IF, 37KFEI03IF, 77KF8I0JF, 7KFEI03JF, 7KF8I0JFE, 7JFEI03JFE, 7JF8I0KFC, 7JF8003KFC, 7JFN078, 5DFFEM01F, 1IFEM03E, 1IFEM0FC, I0EFFEL03F, I0JFL0FE, I07IFK03F8, I03BFFCJ0FE, I01OF8, I01DMFC, J0MFE, J07LF, J03787FE, K0F8, K078, K01C, L04,,: ^FS" & vbCrLf
        lsComando = lsComando & "^CF0,25" & vbCrLf
        lsComando = lsComando & "^FO86,30^GB150,5,40^FS" & vbCrLf
        lsComando = lsComando & "^FO110,40^FR^FDNumTrans^FS" & vbCrLf
        lsComando = lsComando & "^FO87,30^GB150,165,4^FS" & vbCrLf
        ' The sample QR code sits at y 67 with magnification 5, against 72 and 4 in
        ' imprimir_volume.
        lsComando = lsComando & "^FO110,67" & vbCrLf
        lsComando = lsComando & "^BQN,5,5" & vbCrLf
        lsComando = lsComando & "^FD   AP11071^FS" & vbCrLf
        lsComando = lsComando & "^CF0,25" & vbCrLf
        lsComando = lsComando & "^FO245,30^FDTransferência Picking (SS)^FS" & vbCrLf
        lsComando = lsComando & "^FO245,60^FD02/09/2020 10:42:15^FS" & vbCrLf
        lsComando = lsComando & "^CF0,80" & vbCrLf
        lsComando = lsComando & "^FO245,90^FD9^FS" & vbCrLf
        lsComando = lsComando & "^CF0,35" & vbCrLf
        lsComando = lsComando & "^FO245,160^FDBATATA INGLESA EXTRA SC 50 KG^FS" & vbCrLf
        lsComando = lsComando & "^FO235,191^GB510,1,4^FS" & vbCrLf
        lsComando = lsComando & "^CF0,20" & vbCrLf
        lsComando = lsComando & "^FO245,205^FDOp.: WMS^ FS" & vbCrLf
        lsComando = lsComando & "^FO245,230^FDQuantidade: 1 ^FS" & vbCrLf
        lsComando = lsComando & "^CF0,80" & vbCrLf
        lsComando = lsComando & "^FO245,260^FDArquivo1^FS" & vbCrLf
        lsComando = lsComando & "^CF0,25" & vbCrLf
        lsComando = lsComando & "^FO250,350^FDDep^FS" & vbCrLf
        lsComando = lsComando & "^FO350,350^FDRua^FS" & vbCrLf
        lsComando = lsComando & "^FO455,350^FDPredio^FS" & vbCrLf
        lsComando = lsComando & "^FO560,350^FDNivel^FS" & vbCrLf
        lsComando = lsComando & "^FO655,350^FDApto^FS" & vbCrLf
        lsComando = lsComando & "^CF0,55" & vbCrLf
        lsComando = lsComando & "^FO245,390^FD01.0004.0008.00.0000^FS" & vbCrLf
        lsComando = lsComando & "^CF0,25" & vbCrLf
        lsComando = lsComando & "^FO86,285^GB150,5,40^FS" & vbCrLf
        lsComando = lsComando & "^FO110,295^FR^FDTipoEnder^FS" & vbCrLf
        lsComando = lsComando & "^CF0,90" & vbCrLf
        lsComando = lsComando & "^FO115,350^FR^FDAP^FS" & vbCrLf
        lsComando = lsComando & "^FO87,285^GB150,165,4^FS" & vbCrLf
        lsComando = lsComando & "^FO235,446^GB510,1,4^FS" & vbCrLf
        lsComando = lsComando & "^XZ" & vbCrLf

    End Sub

    ''' <summary>
    ''' Replaces each character of especiais with the character at the same index in recebe, so the
    ''' two strings must stay the same length and aligned; characters not listed pass through
    ''' unchanged. Each maps to a single letter, so Æ becomes A and Œ becomes O. Example: AÇÃO
    ''' becomes ACAO.
    ''' </summary>
    Function RemoveAcentos(texto As String) As String

        ' caracteres especiais e acentuados
        Dim especiais As String = "ŠŒŽšœžŸ¥µÀÁÂÃÄÅÆÇÈÉÊËÌÍÎÏÐÑÒÓÔÕÖØÙÚÛÜÝßàáâãäåæçèéêëìíîïðñòóôõöøùúûüýÿ"

        ' caracteres normais, sem cedilha nem acentos, para substituir
        Dim recebe As String = "SOZsozYYuAAAAAAACEEEEIIIIDNOOOOOOUUUUYsaaaaaaaceeeeiiiionoooooouuuuyy"

        ' para cada caracter especial da primeira string,
        ' substitua pelo caracter normal da segunda string
        For i As Integer = 0 To especiais.Length - 1
            ' Replace starting at position 1 with count -1 replaces every occurrence, so each pass
            ' clears one special character from the whole text.
            texto = Replace(texto, especiais(i), recebe(i), 1, -1)
        Next

        ' retorna texto sem cedilha e sem acentos
        Return texto

    End Function


    ''' <summary>
    ''' Clears the form's entry fields by calling limpar_campos.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        limpar_campos()

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs)

    End Sub


End Class
