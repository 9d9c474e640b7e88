CREATE TABLE w_BDM (
    p_brand nvarchar(255),
    p_model nvarchar(255),
    p_engine nvarchar(255),
    B_comment nvarchar(255),
    B_hard nvarchar(255),
    B_soft nvarchar(255),
    B_softupg nvarchar(255),
    B_element nvarchar(255)
);
