namespace MivaDex.melroza
{
    using System.Xml.Serialization;

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public class Transaction {
    
    
        /// <remarks/>
        public string RowID;
    
        /// <remarks/>
        public TransactionTypeEnum TransactionType;
    
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date")]
        public System.DateTime TransactionDate;
    
        /// <remarks/>
        public string Description;
    
        /// <remarks/>
        public decimal Amount;
    
        /// <remarks/>
        public string Email;
    
        /// <remarks/>
        public string InternalNotes;
    
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary")]
        public byte[] ReceiptImage;
    }
}
