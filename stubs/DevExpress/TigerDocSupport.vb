' Stand-in for DevExpress.XtraBars.RibbonGalleryBarItem.GalleryDropDown: the gallery drop-down linked to an
' in-ribbon gallery (frmDocument's font and colour galleries).
Namespace DevExpress.XtraBars

    Partial Public Class RibbonGalleryBarItem
        Public Property GalleryDropDown As Ribbon.GalleryDropDown
    End Class

End Namespace
