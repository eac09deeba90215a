/*
 * Round-trips generated Thrift structs through TBinaryProtocol in memory. Each struct is written
 * to a MemoryStream, a fresh instance reads those bytes back, and the test compares the fields.
 * The first test covers nested structs, a list of structs, doubles and a message with non-ASCII
 * letters. The second covers bools, a negative double and a string that is never set.
 */
using System.Collections.Generic;
using System.IO;
using ServiceInterface.GlobalStructs;
using Thrift.Protocol;
using Thrift.Transport;
using Xunit;

namespace CSharpTests
{
    /// <summary>
    /// Structs of 005_ServiceInterface and 006_part written with TBinaryProtocol and read back.
    /// </summary>
    public class ThriftStructTests
    {
        /// <summary>
        /// The new() constraint lets the helper create the empty instance to read into. T must be
        /// the written type, or the fields will not line up.
        /// </summary>
        private static T RoundTrip<T>(TBase value) where T : TBase, new()
        {
            var output = new MemoryStream();
            value.Write(new TBinaryProtocol(new TStreamTransport(null, output)));
            var copy = new T();
            // ToArray copies the written bytes into a separate read-only stream, so reading starts
            // at position 0 with no rewinding.
            copy.Read(new TBinaryProtocol(new TStreamTransport(new MemoryStream(output.ToArray()), null)));
            return copy;
        }

        private static TGLBReturnStruct Ok()
        {
            return new TGLBReturnStruct { ReturnCode = 0 };
        }

        [Fact]
        public void TRELInfoStruct_WithNestedStructsAndContactList_ReadsBackEqual()
        {
            var contacts = new TRELCONTAStructColl
            {
                TGLBReturn = Ok(),
                TRELCONTAStructColl_ = new List<TRELCONTAStruct>
                {
                    new TRELCONTAStruct { FldContactId = 11, FldPointerTable = "RELEMPLO", FldPointerId = 3, FldTbl_CONTY_ID0 = 1, FldValue = "+32 3 555 01 01", TGLBReturn = Ok() },
                    new TRELCONTAStruct { FldContactId = 12, FldPointerTable = "RELEMPLO", FldPointerId = 3, FldTbl_CONTY_ID0 = 2, FldValue = "anna@example.test", TGLBReturn = Ok() },
                },
            };
            var info = new TRELInfoStruct
            {
                EmailAddress = "anna@example.test",
                TGLBReturn = new TGLBReturnStruct { ReturnCode = 7, Message = "Gewijzigd – één" },
                TRELCOMPA = new TRELCOMPAStruct_V1 { FldId = 42, FldName = "Garage Peeters", FldVatLastValidate = 45000.5, FldFlagSet1 = 3, TGLBReturn = Ok() },
                TRELDEPAR = new TRELDEPARStruct { FldId = 5, FldName = "Magazijn", TGLBReturn = Ok() },
                TRELEMPLO = new TRELEMPLOStruct { FldId = 3, FldName = "Anna", FldBirthdayDt = 30000, FldStartEmploymentDt = 44000, FldEndDeploymentDt = 0, TGLBReturn = Ok() },
                TRELCONTAStructColl = contacts,
            };

            var copy = RoundTrip<TRELInfoStruct>(info);

            Assert.Equal("anna@example.test", copy.EmailAddress);
            Assert.Equal(7, copy.TGLBReturn.ReturnCode);
            Assert.Equal("Gewijzigd – één", copy.TGLBReturn.Message);
            Assert.Equal(42, copy.TRELCOMPA.FldId);
            Assert.Equal("Garage Peeters", copy.TRELCOMPA.FldName);
            Assert.Equal(45000.5, copy.TRELCOMPA.FldVatLastValidate);
            Assert.Equal(3, copy.TRELCOMPA.FldFlagSet1);
            Assert.Equal("Magazijn", copy.TRELDEPAR.FldName);
            Assert.Equal(30000, copy.TRELEMPLO.FldBirthdayDt);
            // Both list entries come back, and in order: the second is checked by index.
            Assert.Equal(2, copy.TRELCONTAStructColl.TRELCONTAStructColl_.Count);
            Assert.Equal(12, copy.TRELCONTAStructColl.TRELCONTAStructColl_[1].FldContactId);
            Assert.Equal(2, copy.TRELCONTAStructColl.TRELCONTAStructColl_[1].FldTbl_CONTY_ID0);
            Assert.Equal("anna@example.test", copy.TRELCONTAStructColl.TRELCONTAStructColl_[1].FldValue);
            // Comparing the two ToString texts also covers fields that are not asserted one by
            // one.
            Assert.Equal(info.ToString(), copy.ToString());
        }

        [Fact]
        public void TWIUArticlePriceInfoStruct_ReadsBackEqual()
        {
            var price = new TWIUArticlePriceInfoStruct
            {
                FlxArticleName = "BO-0986494-524",
                FlxDescription = "Remblokken",
                FlxCalculatedPrice = 41.25,
                FlxGrossPrice = 55.0,
                FlxIsUnavailable = false,
                FlxMinimumOrderQuantity = 2,
                FlxMultiply = true,
                FlxScrapValue = -1.5,
                TGLBReturn = Ok(),
            };

            var copy = RoundTrip<TWIUArticlePriceInfoStruct>(price);

            Assert.Equal(price.FlxArticleName, copy.FlxArticleName);
            Assert.Equal(price.FlxDescription, copy.FlxDescription);
            // FlxSearchedArticleName is never assigned, and the copy must report it as null, not
            // as an empty string.
            Assert.Null(copy.FlxSearchedArticleName);
            Assert.Equal(41.25, copy.FlxCalculatedPrice);
            Assert.Equal(55.0, copy.FlxGrossPrice);
            // Both bool values are checked, so a field that always read back true or always false
            // would fail.
            Assert.False(copy.FlxIsUnavailable);
            Assert.Equal(2, copy.FlxMinimumOrderQuantity);
            Assert.True(copy.FlxMultiply);
            // -1.5 is exact in binary, so this checks both the sign and the value after the round
            // trip.
            Assert.Equal(-1.5, copy.FlxScrapValue);
            Assert.Equal(0, copy.TGLBReturn.ReturnCode);
        }
    }
}
