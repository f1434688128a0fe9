Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports System.IO

''' <summary>
''' Serializable container that pairs any object with a position (Top, Left), Name, AliasName and
''' Id. It also holds the routines that write such objects, or Hashtables of them, with
''' BinaryFormatter and DES-encrypt them into ".dat" files. Because the class is Serializable, all
''' fields including strPass are written with each instance.
''' </summary>
<Serializable()> _
Public Class AllObject
    ''' <summary>
    ''' Whatever is stored here must itself be serializable, or BinaryFormatter throws when the
    ''' container is saved.
    ''' </summary>
    Public Property Obj() As Object
        Set(ByVal Value As Object)
            _Obj = Value
        End Set
        Get
            Return _Obj
        End Get
    End Property
    Public Property Top() As Integer
        Set(ByVal Value As Integer)
            _Top = Value
        End Set
        Get
            Return _Top
        End Get
    End Property
    Public Property Left() As Integer
        Set(ByVal Value As Integer)
            _Left = Value
        End Set
        Get
            Return _Left
        End Get
    End Property
    Public Property Name() As String
        Set(ByVal Value As String)
            _Name = Value
        End Set
        Get
            Return _Name
        End Get
    End Property
    Public Property AliasName() As String
        Set(ByVal Value As String)
            _AliasName = Value
        End Set
        Get
            Return _AliasName
        End Get
    End Property
    Public Property Id() As String
        Set(ByVal Value As String)
            _Id = Value
        End Set
        Get
            Return _Id
        End Get
    End Property
    Private _Obj As Object = Nothing
    Private _Top As Integer = 0
    Private _Left As Integer = 0
    Private _Name As String = ""
    Private _AliasName As String = ""
    Private _Id As String = ""
    ''' <summary>
    ''' Key text for EncryptFile and DecryptFile. Its UTF-8 bytes are resized into both the DES key
    ''' and the IV, so a file can only be read back with the same text it was written with.
    ''' </summary>
    Private strPass As String = "YOUR_FILE_ENCRYPTION_KEY"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Returns one line per entry holding Id, AliasName and Name separated by tabs. Without
    ''' bundling, each value goes to its own file named strPath + AliasName + ".dat". No separator
    ''' is inserted, so strPath must end with a path separator for the files to land inside the
    ''' created directory. With bundling, the whole Hashtable becomes the single file strPath +
    ''' ".dat".
    ''' </summary>
    Public Function AllObjectSave(ByVal strPath As String, ByVal hasObj As Hashtable, ByVal flgDirDel As Boolean, ByVal flgBundle As Boolean) As String
        Dim strRet As String = ""
        'ディレクトリを一旦削除
        Try
            ' A missing file or directory makes the delete throw. The exception is caught so the
            ' save goes on.
            If flgDirDel = True Then
                File.Delete(strPath + ".dat")
            End If
        Catch ex As Exception

        End Try
        Try
            If flgDirDel = True Then
                Directory.Delete(strPath, True)
            End If
        Catch ex As Exception

        End Try

        ' Bundle mode writes one file beside strPath, so no directory is needed.
        If flgBundle Then
        Else
            System.IO.Directory.CreateDirectory(strPath)
        End If

        Dim strId As String
        Dim strAliasName As Object

        ' Values are accessed late-bound, so each must have AliasName and Name members.
        For Each strId In hasObj.Keys

            strAliasName = hasObj(strId).AliasName

            ' An empty alias falls back to the key and is written back into the object before
            ' saving, so the stored copy carries it. For example, key "A1" is saved as strPath +
            ' "A1.dat".
            If strAliasName = "" Then
                strAliasName = strId
                hasObj(strId).AliasName = strAliasName
            End If
            If flgBundle Then
            Else
                SaveToBinaryFile(hasObj(strId), strPath + strAliasName)
            End If

            strRet += strId & vbTab
            strRet += strAliasName + vbTab
            strRet += hasObj(strId).Name + vbCrLf
        Next
        ' The bundle is saved after the loop so that aliases filled in above are part of the
        ' written Hashtable.
        If flgBundle Then
            ' 全てのオブジェクトをまとめて保存
            SaveToBinaryFile(hasObj, strPath)
        End If
        Return strRet
    End Function

    ''' <summary>
    ''' Keeps existing files and writes one file per entry.
    ''' </summary>
    Public Function AllObjectSave(ByVal strPath As String, ByVal hasObj As Hashtable) As String
        Return AllObjectSave(strPath, hasObj, False, False)
    End Function

    ''' <summary>
    ''' Single-object form of the save. The directory is always created and only the directory, not
    ''' strPath + ".dat", is removed when flgDirDel is set.
    ''' </summary>
    Public Function AllObjectSave(ByVal strPath As String, ByVal AllObj As AllObject, ByVal flgDirDel As Boolean) As String
        Dim strRet As String = ""
        ' ディレクトリを一旦削除
        Try
            If flgDirDel = True Then
                Directory.Delete(strPath, True)
            End If
        Catch ex As Exception

        End Try

        System.IO.Directory.CreateDirectory(strPath)

        Dim strAliasName As Object

        strAliasName = AllObj.AliasName
        If strAliasName = "" Then
            strAliasName = AllObj.Id
            AllObj.AliasName = strAliasName
        End If
        SaveToBinaryFile(AllObj, strPath + strAliasName)
        strRet += AllObj.Id & vbTab
        strRet += strAliasName + vbTab
        strRet += AllObj.Name & vbCrLf

        Return strRet

    End Function

    Public Function AllObjectSave(ByVal strPath As String, ByVal AllObj As AllObject) As String
        Return AllObjectSave(strPath, AllObj, False)
    End Function

    ''' <summary>
    ''' Loads every "*.dat" file in strPath as an AllObject and adds it to hasObj under its Id. A
    ''' duplicate Id, a file that is not an AllObject, or a decryption failure throws. The loop then
    ''' stops silently, so hasObj and the returned text keep only the entries added before that
    ''' file.
    ''' </summary>
    Public Function AllObjectLoad(ByVal strPath As String, ByVal hasObj As Hashtable) As String

        Dim strRet As String = ""

        Try

            Dim strFiles As String() = Directory.GetFiles(strPath, "*.dat")

            Dim strFile As String

            Dim AllObj As AllObject

            For Each strFile In strFiles
                AllObj = DirectCast(LoadFromBinaryFile(strFile), AllObject)
                hasObj.Add(AllObj.Id, AllObj)
                strRet += AllObj.Id & vbTab
                strRet += AllObj.AliasName & vbTab
                strRet += AllObj.Name & vbCrLf

            Next
        Catch ex As Exception
        End Try


        Return strRet
    End Function

    ''' <summary>
    ''' If loading fails, a fresh AllObject with an empty Id is returned instead of an exception.
    ''' </summary>
    Public Function AllObjectLoad(ByVal strFilePath As String) As AllObject

        Dim AllObj As AllObject = New AllObject

        Try

            ' ＭＹパスからオブジェクト情報を取得
            AllObj = DirectCast(LoadFromBinaryFile(strFilePath), AllObject)

        Catch ex As Exception
        End Try
        Return AllObj
    End Function

    ''' <summary>
    ''' If loading fails, an empty Hashtable is returned.
    ''' </summary>
    Public Function HashtableLoad(ByVal strFilePath As String) As Hashtable

        Dim hasObj As Hashtable = New Hashtable

        Try

            ' ＭＹパスから情報を取得
            hasObj = DirectCast(LoadFromBinaryFile(strFilePath), Hashtable)

        Catch ex As Exception
        End Try
        Return hasObj
    End Function

    ''' <summary>
    ''' Writes plaintext to path, encrypts it into path + ".dat" (replacing any existing file), then
    ''' deletes the plaintext, so only the encrypted file remains.
    ''' </summary>
    Private Sub SaveToBinaryFile(ByVal objData As Object, ByVal path As String)
        ' ファイルオブジェクト生成
        Dim fs As FileStream = New FileStream(path, FileMode.Create, FileAccess.Write)

        ' バイナリーフォーマッタを生成
        Dim bf As BinaryFormatter = New BinaryFormatter()

        ' ファイルに書き込み
        bf.Serialize(fs, objData)

        ' クローズ
        fs.Close()

        EncryptFile(path, strPass)
        File.Delete(path)

    End Sub

    ''' <summary>
    ''' path must end in ".dat". DecryptFile then writes the plaintext to path without ".dat", and
    ''' ChangeExtension below derives that same name, e.g. "dir\A1.dat" becomes "dir\A1".
    ''' </summary>
    Private Function LoadFromBinaryFile(ByVal path As String) As Object
        ' 復号化
        DecryptFile(path, strPass)

        Dim objData As Object
        ' 復号化したファイルは".dat"を取った名前（フォルダ名の"."はそのまま）
        path = System.IO.Path.ChangeExtension(path, Nothing)


        ' ファイルオブジェクト
        Dim fs As FileStream = New FileStream(path, FileMode.Open, FileAccess.Read)

        ' バイナリーフォーマッタを生成
        Dim bf As BinaryFormatter = New BinaryFormatter()

        ' During deserialization the binder picks the type that each stored type name maps to.
        bf.Binder = New VersionConverter

        Try
            ' ファイルから読み込み
            objData = bf.Deserialize(fs)

        Finally
            ' クローズ（読めなかった時も復号化したファイルは残さない）
            fs.Close()

            ' This runs in Finally, so the plaintext copy is removed even when Deserialize throws.
            File.Delete(path)
        End Try

        Return objData
    End Function

    ''' <summary>
    ''' Reads the whole file into memory, so its length must fit in an Integer array. The output is
    ''' fileName &amp; ".dat".
    ''' </summary>
    Private Shared Sub EncryptFile(ByVal fileName As String, ByVal key As String)
        '読み込み用ファイルストリームを開く
        Dim rfs As New System.IO.FileStream( _
            fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        '全体を読み込む
        Dim fsBin(CInt(rfs.Length - 1)) As Byte
        rfs.Read(fsBin, 0, fsBin.Length)
        rfs.Close()

        '暗号化プロバイダの作成
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
        'キーと初期化ベクタ(IV)の作成
        Dim keyBin As Byte()
        keyBin = System.Text.Encoding.UTF8.GetBytes(key)
        ' DES uses 8-byte keys and IVs, so the key and the IV come out as the same 8 bytes.
        des.Key = ResizeBytesArray(keyBin, des.Key.Length)
        des.IV = ResizeBytesArray(keyBin, des.IV.Length)

        '書き込み用ファイルストリームを開く
        Dim wfs As New System.IO.FileStream( _
            fileName & ".dat", System.IO.FileMode.Create, System.IO.FileAccess.Write)
        'ICryptoTransformオブジェクト作成
        Dim ct As System.Security.Cryptography.ICryptoTransform =
            des.CreateEncryptor()
        'CryptoStreamの作成
        Dim cs As New System.Security.Cryptography.CryptoStream( _
            wfs, ct, System.Security.Cryptography.CryptoStreamMode.Write)

        '暗号化されたデータを書き込む
        cs.Write(fsBin, 0, fsBin.Length)

        '閉じる
        cs.Close()
        wfs.Close()

    End Sub

    ''' <summary>
    ''' Output name toggles the extension: "obj.DAT" decrypts to "obj", while "obj" decrypts to
    ''' "obj.dat".
    ''' </summary>
    Public Shared Sub DecryptFile(ByVal fileName As String, ByVal key As String)
        '暗号化プロバイダの作成
        Dim des As New Security.Cryptography.DESCryptoServiceProvider()
        'キーと初期化ベクタ(IV)の作成
        Dim keyBin As Byte()
        keyBin = System.Text.Encoding.UTF8.GetBytes(key)
        des.Key = ResizeBytesArray(keyBin, des.Key.Length)
        des.IV = ResizeBytesArray(keyBin, des.IV.Length)

        '復号化のための読み込み用ファイルストリームを開く
        Dim rfs As New System.IO.FileStream(
            fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)

        'ICryptoTransformオブジェクト作成
        Dim ct As System.Security.Cryptography.ICryptoTransform = _
            des.CreateDecryptor()
        'CryptoStreamの作成
        Dim cs As New System.Security.Cryptography.CryptoStream( _
            rfs, ct, System.Security.Cryptography.CryptoStreamMode.Read)

        '書き込み用ファイルストリームを開く
        Dim outputFile As String
        If fileName.ToLower().EndsWith(".dat") Then
            '"XXX.dat"の時は".dat"を取る
            outputFile = fileName.Substring(0, fileName.Length - 4)
        Else
            '".dat"を付ける
            outputFile = fileName + ".dat"
        End If
        Dim wfs As New System.IO.FileStream(
            outputFile, System.IO.FileMode.Create, System.IO.FileAccess.Write)

        '復号化されたデータを直接ファイルに書き込む
        Const bufferSize As Integer = 256
        '復号化されたデータを格納するバッファ
        Dim readBin(bufferSize - 1) As Byte
        Dim readSize As Integer
        ' Decrypts in 256-byte chunks. A wrong key or a damaged file usually throws here; the
        ' partial output is then deleted and the exception rethrown, so LoadFromBinaryFile never
        ' opens a half-written file.
        Try
            Do
                '読み込む
                readSize = cs.Read(readBin, 0, readBin.Length)
                '復号化されたデータを書き込む
                If readSize > 0 Then
                    wfs.Write(readBin, 0, readSize)
                End If
            Loop While readSize > 0
        Catch
            '復号化できなかった時は閉じて、書きかけのファイルを消す
            rfs.Close()
            wfs.Close()
            System.IO.File.Delete(outputFile)
            Throw
        End Try

        '閉じる
        cs.Close()
        rfs.Close()
        wfs.Close()

    End Sub

    ''' <summary>
    ''' A shorter input is copied and padded with zeros. A longer one is XOR-folded so that each
    ''' byte i lands at i Mod newSize. For example, 10 bytes into 8 puts bytes 0–7 at 0–7, then XORs
    ''' byte 8 into 0 and byte 9 into 1.
    ''' </summary>
    Private Shared Function ResizeBytesArray(ByVal bytes As Byte(), ByVal newSize As Integer) As Byte()
        '新しいBytes配列を作成
        Dim newBytes(newSize - 1) As Byte

        If bytes.Length <= newSize Then
            'もともとの配列の方が小さい時
            'そのままコピー
            For i As Integer = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next
        Else
            'もともとの配列の方が大きい時
            '新しい配列のサイズで除算した余りが同じ場所同士
            'Xorを取る
            Dim j As Integer = 0
            For i As Integer = 0 To bytes.Length - 1
                newBytes(j) = newBytes(j) Xor bytes(i)
                j += 1
                ' Wraps the write position back to the start once every slot has received a byte.
                If j >= newBytes.Length Then
                    j = 0
                End If
            Next
        End If

        Return newBytes
    End Function
End Class
