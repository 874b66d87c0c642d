/*
 * Checks XmlUtility's version parsing from XML text, and serialize-then-deserialize round trips
 * through both a string and a stream.
 */
using System;
using System.IO;
using MivaDex;
using Xunit;

namespace CSharp.Tests
{
    public class XmlUtilityTests
    {
        [Fact]
        public void GetVersion_ReadsDatabaseNumber_OrNullWhenAbsent()
        {
            // Whitespace around the number is accepted. A Version element with no database child
            // yields null rather than an exception.
            Assert.Equal(12, XmlUtility.GetVersion("<Version><database> 12 </database></Version>"));
            Assert.Null(XmlUtility.GetVersion("<Version/>"));
        }

        [Fact]
        public void SerializeDeserialize_RoundTripsMelrozaTransactionAndObreviaType()
        {
            // The CRLF in Description and the byte array check that line breaks and binary data
            // survive the trip through XML.
            var tx = new MivaDex.melroza.Transaction
            {
                RowID = "7", TransactionType = MivaDex.melroza.TransactionTypeEnum.Expense,
                TransactionDate = new DateTime(2024, 3, 5), Description = "Feed\r\nbarley", Amount = 12.50m,
                ReceiptImage = new byte[] { 1, 2, 3 }
            };
            var back = XmlUtility.Deserialize<MivaDex.melroza.Transaction>(XmlUtility.Serialize(tx));
            // The scalar fields are compared in one tuple. The byte array is checked separately
            // because tuple equality would compare arrays by reference.
            Assert.Equal((tx.RowID, tx.TransactionType, tx.TransactionDate, tx.Description, tx.Amount),
                (back.RowID, back.TransactionType, back.TransactionDate, back.Description, back.Amount));
            Assert.Equal(tx.ReceiptImage, back.ReceiptImage);

            using (var ms = new MemoryStream())
            {
                XmlUtility.Serialize(MivaDex.obrevia.TransactionTypeEnum.Income, ms, true);
                // Rewinds the stream so reading starts at what was just written.
                ms.Position = 0;
                Assert.Equal(MivaDex.obrevia.TransactionTypeEnum.Income, XmlUtility.Deserialize<MivaDex.obrevia.TransactionTypeEnum>(ms));
            }
        }
    }
}
