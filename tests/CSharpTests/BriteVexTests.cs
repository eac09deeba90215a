/*
 * Checks that TARTVALIDExt.FillType copies the ids from the nested TARTVALIDStruct and the two
 * article names from the wrapper, raising PropertyChanged for those names, and that Clear empties
 * them again.
 */
using System.Collections.Generic;
using BriteVex.EXT;
using BriteVex.STRUCT;
using BriteVex.STRUCT.EXT;
using Xunit;

/// <summary>
/// 001_BriteVex: the article validation record filled from its structure.
/// </summary>
public class BriteVexTests
{
    /// <summary>
    /// The ids 3, 10 and 20 are all different, so each asserted field can match only the source it
    /// was copied from.
    /// </summary>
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
        // Records every raised property name. The assertions use Contains, so order and any other
        // names do not matter.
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

        // Clear leaves the names as empty strings, not null, and sets the ids back to 0.
        Assert.Equal("", lValid.OriginalArticleName);
        Assert.Equal("", lValid.ReplaArticleName);
        Assert.Equal(0, lValid.fldOriginalARTId);
    }
}
