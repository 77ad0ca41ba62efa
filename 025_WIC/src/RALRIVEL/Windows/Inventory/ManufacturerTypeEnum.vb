Namespace WIC.Windows.Inventory
    ''' <summary>
    ''' Manufacturer data type.
    ''' </summary>
    Public Enum ManufacturerTypeEnum

        ''' <summary>
        ''' List of manufacturers.
        ''' </summary>
        mtManufacturerList

        ''' <summary>
        ''' List of manufacturers and their brands.
        ''' </summary>
        mtManufacturerBrandList

        ''' <summary>
        ''' List of manufacturers, their brands and brand types.
        ''' </summary>
        mtManufacturerBrandTypeList

        ''' <summary>
        ''' List of suppliers.
        ''' </summary>
        mtSuppliersList

        ''' <summary>
        ''' List of products.
        ''' </summary>
        mtProductList

        ''' <summary>
        ''' List of locations.
        ''' </summary>
        mtLocationList

        Manufacturer = mtManufacturerList
        Brand = mtManufacturerBrandList
        [Type] = mtManufacturerBrandTypeList
        Product = mtProductList
        ManufacturerBrand = mtManufacturerBrandList
        ManufacturerBrandType = mtManufacturerBrandTypeList
        Supplier = mtSuppliersList
        Location = mtLocationList
    End Enum
End Namespace
