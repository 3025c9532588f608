-- The terms of terms template @Terms_Template_Id.
select * from tblTermsTemplateDtl where Terms_Template_Id = @Terms_Template_Id order by Terms_Template_Detail_Id;
