' Storage locations for a directory panel: Amazon S3, GitHub or local.
Namespace Paneles
Public Enum PanelDirectoryLocationDrives
    AmazonS3
    GitHub
    Local
End Enum
End Namespace
