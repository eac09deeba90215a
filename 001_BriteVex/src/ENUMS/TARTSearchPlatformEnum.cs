namespace BriteVex.ENUMS.AUTOMOTIVE
{
    /// <summary>
    /// Where a shopping cart's articles were searched; UNDEFINED for a cart never used.
    /// </summary>
    public enum TARTSearchPlatformEnum : short
    {
        UNDEFINED = 0,
        Thrift = 1,
        VERSPO = 2,
        INFORMEX = 3,
        YQService = 4
    }
}
