using System;
using BriteVex.EXT;
using BriteVex.STRUCT;
using BriteVex.STRUCT.EXT;

/// <summary>
/// Fills an article validation record from its structure (original and replacement article given
/// on the command line) and copies an article with its image to the V1 article structure.
/// Usage: BriteVexExample.exe [original] [replacement]
/// </summary>
public static class Program
{
    public static int Main(string[] args)
    {
        string lOriginal = args.Length > 0 ? args[0] : "BOS-0451103219";
        string lReplacement = args.Length > 1 ? args[1] : "BOS-0451103316";

        TARTVALIDStructExt lStruct = new TARTVALIDStructExt();
        lStruct.TARTVALIDStruct = new TARTVALIDStruct { fldId = 1, fldOriginalARTId = 1001, fldReplaARTId = 1002 };
        lStruct.OriginalArticleName = lOriginal;
        lStruct.ReplaArticleName = lReplacement;

        TARTVALIDExt lValid = new TARTVALIDExt();
        lValid.PropertyChanged += (s, e) => Console.WriteLine("  changed: " + e.PropertyName);
        lValid.FillType(lStruct);
        Console.WriteLine("Validation record {0}: {1} (article {2}) is replaced by {3} (article {4})",
            lValid.fldId, lValid.OriginalArticleName, lValid.fldOriginalARTId, lValid.ReplaArticleName, lValid.fldReplaARTId);

        TARTArticExt lArticle = new TARTArticExt { fldId = 1002, fldName = lReplacement, fldDescription1 = "Oil filter" };
        lArticle.ImageUri = new Uri("http://127.0.0.1:8080/images/" + lReplacement + ".png");
        BriteVex.STRUCT.TARTARTICStruct_V1 lArticleStruct = lArticle.FillStruct_V1();
        Console.WriteLine("Article structure V1: id {0}, name {1}, description {2}; image {3}",
            lArticleStruct.fldId, lArticleStruct.fldName, lArticleStruct.fldDescription1, lArticle.ImageUri.AbsoluteUri);
        return 0;
    }
}
