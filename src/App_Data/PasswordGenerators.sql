-- Password generator policies: one column per option of the Edit Password Generator Policy page,
-- named after the page's control. PrefixAppend is P, A or I; SeparateWords is D, S or N.
CREATE TABLE PasswordGenerators (
    PasswordGeneratorID INTEGER NOT NULL PRIMARY KEY,
    GeneratorName NVARCHAR(50) NOT NULL,
    GeneratorDescription NVARCHAR(255) NOT NULL,
    IncludeAlphaSpecial BIT NOT NULL,
    MinLength INT NOT NULL,
    MaxLength INT NOT NULL,
    LowerCaseChars BIT NOT NULL,
    UpperCaseChars BIT NOT NULL,
    NumberChars BIT NOT NULL,
    IncludeHigherAlphaRatio BIT NOT NULL,
    IncludeAmbiguousChars BIT NOT NULL,
    PG_ExcludeChars NVARCHAR(30) NOT NULL,
    IncludeSpecialChars BIT NOT NULL,
    SpecialChars NVARCHAR(30) NOT NULL,
    IncludeBrackets BIT NOT NULL,
    BracketChars NVARCHAR(15) NOT NULL,
    GeneratePattern BIT NOT NULL,
    Pattern NVARCHAR(30) NOT NULL,
    IncludeWordPhrases BIT NOT NULL,
    NumberOfWords INT NOT NULL,
    MaxWordLength INT NOT NULL,
    PrefixAppend NCHAR(1) NOT NULL,
    SeparateWords NCHAR(1) NOT NULL
);

INSERT INTO PasswordGenerators VALUES (1, 'Standard', 'Mixed characters for user accounts',
    1, 8, 12, 1, 1, 1, 1, 0, '', 1, '!@#$%^&*', 0, '()[]{}', 0, 'ullllnnnnssss', 0, 2, 6, 'P', 'D');
INSERT INTO PasswordGenerators VALUES (2, 'Passphrase', 'Words with a short numeric part',
    0, 4, 6, 0, 0, 1, 0, 1, 'x', 0, '-_', 1, '<>', 1, 'unnl', 1, 3, 8, 'A', 'S');
