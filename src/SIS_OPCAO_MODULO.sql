CREATE TABLE SIS_OPCAO_MODULO (
    cfgNroModulo SMALLINT NOT NULL,
    cfgNroOpcao SMALLINT NOT NULL,
    cfgTipo SMALLINT NOT NULL,
    cfgValorString VARCHAR(255),
    cfgValorInt SMALLINT,
    cfgValorDec DECIMAL(15, 4),
    cfgValorData DATE,
    PRIMARY KEY (cfgNroModulo, cfgNroOpcao)
);
