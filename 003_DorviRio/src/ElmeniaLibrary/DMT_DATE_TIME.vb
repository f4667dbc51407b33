' Groups two DMT_INFO_DER_BLOB values, vbDate and vbTime, as one value type.
Namespace ElmeniaLibrary

    Public Structure DMT_DATE_TIME

        Public vbDate As DMT_INFO_DER_BLOB
        Public vbTime As DMT_INFO_DER_BLOB

    End Structure

End Namespace
