using System.Collections.Generic;
using BriteVex.EXT;
using BriteVex.STRUCT;
using BriteVex.STRUCT.EXT;
using Xunit;

/// <summary>
/// Job L8 of 001_BriteVex: the article validation record filled from its structure; the brand
/// records that 003 fills from 005's structures.
/// </summary>
public class BriteVexTests
{
    private static TARTVALIDStructExt NewValidStruct()
    {
        TARTVALIDStructExt lStruct = new TARTVALIDStructExt();
        lStruct.TARTVALIDStruct = new TARTVALIDStruct { fldId = 3, fldOriginalARTId = 10, fldReplaARTId = 20 };
        lStruct.OriginalArticleName = "OLD-1";
        lStruct.ReplaArticleName = "NEW-1";
        return lStruct;
    }

    [Fact]
    public void FillTypeTakesTheBaseFieldsAndBothNames()
    {
        TARTVALIDExt lValid = new TARTVALIDExt();
        List<string> lNames = new List<string>();
        lValid.PropertyChanged += (s, e) => lNames.Add(e.PropertyName);

        lValid.FillType(NewValidStruct());

        Assert.Equal(3, lValid.fldId);
        Assert.Equal(10, lValid.fldOriginalARTId);
        Assert.Equal(20, lValid.fldReplaARTId);
        Assert.Equal("OLD-1", lValid.OriginalArticleName);
        Assert.Equal("NEW-1", lValid.ReplaArticleName);
        Assert.Contains("OriginalArticleName", lNames);
        Assert.Contains("ReplaArticleName", lNames);
    }

    [Fact]
    public void ClearEmptiesTheNamesAndTheBaseFields()
    {
        TARTVALIDExt lValid = new TARTVALIDExt();
        lValid.FillType(NewValidStruct());

        lValid.Clear();

        Assert.Equal("", lValid.OriginalArticleName);
        Assert.Equal("", lValid.ReplaArticleName);
        Assert.Equal(0, lValid.fldOriginalARTId);
    }
    private static TARTTRANSStruct NewTransStruct(string pCode, string pShortCode)
    {
        TARTTRANSStruct lStruct = new TARTTRANSStruct();
        lStruct.FldType = "INFORMEXCONV";
        lStruct.FldStateCd = 1;
        lStruct.FldCode = pCode;
        lStruct.FldShortCode = pShortCode;
        return lStruct;
    }

    [Fact]
    public void TransExtFillTypeThriftReadsTheStructure()
    {
        TARTTransExt lTrans = new TARTTransExt();

        ((BriteVex.BASE.TARTTRANSBase)lTrans).FillTypeThrift(NewTransStruct("Fiat", "FI"));

        Assert.Equal("INFORMEXCONV", lTrans.fldType);
        Assert.Equal(1, lTrans.fldStateCd);
        Assert.Equal("Fiat", lTrans.fldCode);
        Assert.Equal("FI", lTrans.fldShortCode);
        Assert.Equal("FI", lTrans.fldARTUid);
    }

    [Fact]
    public void TransCollObsFillTypeAddsOneRecordPerStructure()
    {
        TARTTRANSStructColl lColl = new TARTTRANSStructColl();
        lColl.TARTTRANSStructColl_ = new List<TARTTRANSStruct> { NewTransStruct("Fiat", "FI"), NewTransStruct("Iveco", "IV") };
        TARTTRANSCollObsType lTransColl = new TARTTRANSCollObsType();

        lTransColl.FillType(lColl);

        Assert.Equal(2, lTransColl.Count);
        Assert.Equal("IV", lTransColl[1].ShortCode);
        Assert.Equal("Iveco", lTransColl[1].Code);
        Assert.Equal("Iveco", lTransColl[1].fldARTSearchName1);
    }
}
