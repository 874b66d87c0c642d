''' <summary>
''' Lists the kinds of payroll deduction, including Quebec-specific and custom ones.
''' </summary>
Friend Enum DeductionType
    AdditionalTaxFederal
    AdditionalTaxQuebec
    Cpp
    Qpp
    Ei
    FederalTax
    ProvincialParentalInsurancePlan
    CustomDeduction
    ProvincialTax
    ProvincialTaxQuebec
End Enum
