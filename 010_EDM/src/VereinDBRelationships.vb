' The relationships that the navigation properties of the VereinDB model (Model.Designer.vb) name.
Imports System.Data.Metadata.Edm

<Assembly: EdmRelationship("VereinDBModel", "FK_Vereine_Mitglieder", "Mitglieder", RelationshipMultiplicity.One, GetType(Mitglieder), "Vereine", RelationshipMultiplicity.Many, GetType(Vereine), True)>
<Assembly: EdmRelationship("VereinDBModel", "Mitgliedsliste", "Mitglieder", RelationshipMultiplicity.Many, GetType(Mitglieder), "Vereine", RelationshipMultiplicity.Many, GetType(Vereine))>
