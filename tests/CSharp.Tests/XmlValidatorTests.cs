/*
 * Checks that XmlValidator collects schema violations in its Errors list. It uses a schema stream
 * passed in and the default schema from the parameterless constructor.
 */
using System;
using MivaDex;
using Xunit;

namespace CSharp.Tests
{
    public class XmlValidatorTests
    {
        [Fact]
        public void Validate_MelrozaSchema_AcceptsTransaction_RejectsBadAmount()
        {
            string xml = XmlUtility.Serialize(new MivaDex.melroza.Transaction
            {
                TransactionType = MivaDex.melroza.TransactionTypeEnum.Income,
                TransactionDate = new DateTime(2024, 5, 1), Description = "Eggs", Amount = 3.25m
            });
            var validator = new XmlValidator(MivaDex.melroza.Schema.Stream);

            validator.Validate(xml);
            Assert.Empty(validator.Errors);

            // The same validator is reused, so Errors is expected to hold only this call's single
            // failure: the non-numeric Amount.
            validator.Validate(xml.Replace("<Amount>3.25</Amount>", "<Amount>three</Amount>"));
            Assert.Single(validator.Errors);
        }

        [Fact]
        public void Validate_DefaultObreviaSchema_RejectsUnknownTransactionType()
        {
            var validator = new XmlValidator();

            validator.Validate("<TransactionTypeEnum>Expense</TransactionTypeEnum>");
            Assert.Empty(validator.Errors);

            // Gift is expected to fall outside the default schema's allowed values for the type,
            // producing exactly one error.
            validator.Validate("<TransactionTypeEnum>Gift</TransactionTypeEnum>");
            Assert.Single(validator.Errors);
        }
    }
}
