' The relationships that the navigation properties of the Northwind model (Model1.Designer.vb) name.
Imports System.Data.Metadata.Edm
Imports System.Data.Objects.DataClasses

<Assembly: EdmSchema()>
<Assembly: EdmRelationship("NorthwindModel", "Products_FK01", "Categories", RelationshipMultiplicity.ZeroOrOne, GetType(EDM.Categories), "Products", RelationshipMultiplicity.Many, GetType(EDM.Products), True)>
<Assembly: EdmRelationship("NorthwindModel", "Orders_FK00", "Customers", RelationshipMultiplicity.One, GetType(EDM.Customers), "Orders", RelationshipMultiplicity.Many, GetType(EDM.Orders), True)>
<Assembly: EdmRelationship("NorthwindModel", "Orders_FK02", "Employees", RelationshipMultiplicity.ZeroOrOne, GetType(EDM.Employees), "Orders", RelationshipMultiplicity.Many, GetType(EDM.Orders), True)>
<Assembly: EdmRelationship("NorthwindModel", "Order_Details_FK00", "Products", RelationshipMultiplicity.One, GetType(EDM.Products), "Order_Details", RelationshipMultiplicity.Many, GetType(EDM.Order_Details), True)>
<Assembly: EdmRelationship("NorthwindModel", "Order_Details_FK01", "Orders", RelationshipMultiplicity.One, GetType(EDM.Orders), "Order_Details", RelationshipMultiplicity.Many, GetType(EDM.Order_Details), True)>
<Assembly: EdmRelationship("NorthwindModel", "Orders_FK01", "Shippers", RelationshipMultiplicity.ZeroOrOne, GetType(EDM.Shippers), "Orders", RelationshipMultiplicity.Many, GetType(EDM.Orders), True)>
<Assembly: EdmRelationship("NorthwindModel", "Products_FK00", "Suppliers", RelationshipMultiplicity.ZeroOrOne, GetType(EDM.Suppliers), "Products", RelationshipMultiplicity.Many, GetType(EDM.Products), True)>
