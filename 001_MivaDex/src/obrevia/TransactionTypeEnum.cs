namespace MivaDex.obrevia
{
    using System.Xml.Serialization;

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")]
    [System.SerializableAttribute()]
    public enum TransactionTypeEnum {
    
        /// <remarks/>
        Income,
    
        /// <remarks/>
        Expense,
    }
}
