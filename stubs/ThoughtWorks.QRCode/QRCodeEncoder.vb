' Stand-in for ThoughtWorks.QRCode.Codec.QRCodeEncoder (the ThoughtWorks QR code library is not served here):
' the properties and Encode(text, encoding) that ObnoVo's GenerarQR uses. The symbol itself is built and
' drawn by the QRCoder package, honouring the scale, colours, error-correction level and version set here.
Imports System.Drawing
Imports QRCoder

Namespace ThoughtWorks.QRCode.Codec

    Public Class QRCodeEncoder

        Public Enum ENCODE_MODE
            [BYTE]
        End Enum

        Public Enum ERROR_CORRECTION
            L
            M
            Q
            H
        End Enum

        ' Pixels per module.
        Public Property QRCodeScale As Integer = 4
        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M
        ' 0 lets the encoder pick the smallest version that holds the text; 1 to 40 forces one.
        Public Property QRCodeVersion As Integer = 0
        Public Property QRCodeBackgroundColor As Color = Color.White
        Public Property QRCodeForegroundColor As Color = Color.Black

        Public Function Encode(content As String, encoding As System.Text.Encoding) As Bitmap
            Dim nivel As QRCodeGenerator.ECCLevel
            Select Case QRCodeErrorCorrect
                Case ERROR_CORRECTION.L : nivel = QRCodeGenerator.ECCLevel.L
                Case ERROR_CORRECTION.Q : nivel = QRCodeGenerator.ECCLevel.Q
                Case ERROR_CORRECTION.H : nivel = QRCodeGenerator.ECCLevel.H
                Case Else : nivel = QRCodeGenerator.ECCLevel.M
            End Select
            ' Byte mode: with UTF-8 asked for, the bytes are UTF-8 and an ECI header tells readers so;
            ' otherwise ISO-8859-1, which QR readers assume when no ECI is given.
            Dim utf8 As Boolean = encoding IsNot Nothing AndAlso encoding.CodePage = 65001
            Dim eci As QRCodeGenerator.EciMode = If(utf8, QRCodeGenerator.EciMode.Utf8, QRCodeGenerator.EciMode.Default)
            Dim version As Integer = If(QRCodeVersion > 0, QRCodeVersion, -1)
            Using generador As New QRCodeGenerator()
                Using datos As QRCodeData = generador.CreateQrCode(content, nivel, utf8, False, eci, version)
                    Using dibujo As New QRCoder.QRCode(datos)
                        Return dibujo.GetGraphic(Math.Max(1, QRCodeScale), QRCodeForegroundColor, QRCodeBackgroundColor, True)
                    End Using
                End Using
            End Using
        End Function

    End Class

End Namespace
